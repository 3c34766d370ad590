<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40500_Auftragszeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40500_Auftragszeiten))
        Me.chkDEV = New System.Windows.Forms.CheckBox()
        Me.lblHEAD = New System.Windows.Forms.Label()
        Me.lblJAHR = New System.Windows.Forms.Label()
        Me.lblMONAT = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.txtVONDAT = New System.Windows.Forms.TextBox()
        Me.txtBISDAT = New System.Windows.Forms.TextBox()
        Me.CAL1 = New System.Windows.Forms.MonthCalendar()
        Me.GBX01 = New System.Windows.Forms.GroupBox()
        Me.rbt03 = New System.Windows.Forms.RadioButton()
        Me.rbt02 = New System.Windows.Forms.RadioButton()
        Me.rbt01 = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBX01.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkDEV
        '
        Me.chkDEV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDEV.ForeColor = System.Drawing.Color.LightSlateGray
        Me.chkDEV.Location = New System.Drawing.Point(399, 215)
        Me.chkDEV.Name = "chkDEV"
        Me.chkDEV.Size = New System.Drawing.Size(220, 20)
        Me.chkDEV.TabIndex = 599
        Me.chkDEV.Text = "Bericht in Entwurfsansicht zeigen:"
        Me.chkDEV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDEV.UseVisualStyleBackColor = True
        '
        'lblHEAD
        '
        Me.lblHEAD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHEAD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEAD.ForeColor = System.Drawing.Color.Blue
        Me.lblHEAD.Location = New System.Drawing.Point(220, 126)
        Me.lblHEAD.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHEAD.Name = "lblHEAD"
        Me.lblHEAD.Size = New System.Drawing.Size(461, 71)
        Me.lblHEAD.TabIndex = 596
        Me.lblHEAD.Text = "Diese Funktion errechnet die Arbeitszeiten für die ausgewählten Aufträge."
        Me.lblHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJAHR
        '
        Me.lblJAHR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJAHR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJAHR.Location = New System.Drawing.Point(217, 258)
        Me.lblJAHR.Name = "lblJAHR"
        Me.lblJAHR.Size = New System.Drawing.Size(176, 21)
        Me.lblJAHR.TabIndex = 602
        Me.lblJAHR.Text = "von Datum:"
        Me.lblJAHR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMONAT
        '
        Me.lblMONAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMONAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMONAT.Location = New System.Drawing.Point(217, 281)
        Me.lblMONAT.Name = "lblMONAT"
        Me.lblMONAT.Size = New System.Drawing.Size(176, 21)
        Me.lblMONAT.TabIndex = 601
        Me.lblMONAT.Text = "bis Datum:"
        Me.lblMONAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.prb01)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(2, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(893, 75)
        Me.Panel1.TabIndex = 607
        '
        'prb01
        '
        Me.prb01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.prb01.Location = New System.Drawing.Point(0, 72)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(461, 3)
        Me.prb01.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prb01.TabIndex = 601
        Me.prb01.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Auftragszeiten_50px
        Me.PictureBox1.Location = New System.Drawing.Point(33, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 55)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(95, 20)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(232, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "AUFTRAGSZEITEN ERMITTELN"
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.LBLH01.Location = New System.Drawing.Point(736, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Size = New System.Drawing.Size(19, 22)
        Me.LBLH01.TabIndex = 20
        Me.LBLH01.Text = "|"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(580, 17)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(144, 25)
        Me.BUTH02.TabIndex = 12
        Me.BUTH02.Text = "DRUCKEN"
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
        Me.BUTH01.Location = New System.Drawing.Point(761, 17)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 25)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'txtVONDAT
        '
        Me.txtVONDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVONDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONDAT.Location = New System.Drawing.Point(399, 259)
        Me.txtVONDAT.Name = "txtVONDAT"
        Me.txtVONDAT.Size = New System.Drawing.Size(108, 16)
        Me.txtVONDAT.TabIndex = 608
        Me.txtVONDAT.Text = "01.01.2017"
        '
        'txtBISDAT
        '
        Me.txtBISDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBISDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISDAT.Location = New System.Drawing.Point(399, 281)
        Me.txtBISDAT.Name = "txtBISDAT"
        Me.txtBISDAT.Size = New System.Drawing.Size(108, 16)
        Me.txtBISDAT.TabIndex = 609
        Me.txtBISDAT.Text = "31.12.2017"
        '
        'CAL1
        '
        Me.CAL1.Location = New System.Drawing.Point(562, 258)
        Me.CAL1.Name = "CAL1"
        Me.CAL1.TabIndex = 610
        Me.CAL1.Visible = False
        '
        'GBX01
        '
        Me.GBX01.Controls.Add(Me.rbt03)
        Me.GBX01.Controls.Add(Me.rbt02)
        Me.GBX01.Controls.Add(Me.rbt01)
        Me.GBX01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBX01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GBX01.Location = New System.Drawing.Point(220, 323)
        Me.GBX01.Name = "GBX01"
        Me.GBX01.Size = New System.Drawing.Size(287, 120)
        Me.GBX01.TabIndex = 611
        Me.GBX01.TabStop = False
        Me.GBX01.Text = "Bitte Auswahl treffen"
        '
        'rbt03
        '
        Me.rbt03.AutoSize = True
        Me.rbt03.Location = New System.Drawing.Point(6, 85)
        Me.rbt03.Name = "rbt03"
        Me.rbt03.Size = New System.Drawing.Size(175, 22)
        Me.rbt03.TabIndex = 2
        Me.rbt03.TabStop = True
        Me.rbt03.Text = "nach Kostenstelle sortiert"
        Me.rbt03.UseVisualStyleBackColor = True
        '
        'rbt02
        '
        Me.rbt02.AutoSize = True
        Me.rbt02.Location = New System.Drawing.Point(6, 57)
        Me.rbt02.Name = "rbt02"
        Me.rbt02.Size = New System.Drawing.Size(159, 22)
        Me.rbt02.TabIndex = 1
        Me.rbt02.TabStop = True
        Me.rbt02.Text = "nach Abteilung sortiert"
        Me.rbt02.UseVisualStyleBackColor = True
        '
        'rbt01
        '
        Me.rbt01.AutoSize = True
        Me.rbt01.Location = New System.Drawing.Point(6, 29)
        Me.rbt01.Name = "rbt01"
        Me.rbt01.Size = New System.Drawing.Size(202, 22)
        Me.rbt01.TabIndex = 0
        Me.rbt01.TabStop = True
        Me.rbt01.Text = "nach Auftragsnummer sortiert"
        Me.rbt01.UseVisualStyleBackColor = True
        '
        'frm40500_Auftragszeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(895, 522)
        Me.Controls.Add(Me.GBX01)
        Me.Controls.Add(Me.CAL1)
        Me.Controls.Add(Me.txtBISDAT)
        Me.Controls.Add(Me.txtVONDAT)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblJAHR)
        Me.Controls.Add(Me.lblMONAT)
        Me.Controls.Add(Me.chkDEV)
        Me.Controls.Add(Me.lblHEAD)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm40500_Auftragszeiten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Auftragszeiten ermitteln"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBX01.ResumeLayout(False)
        Me.GBX01.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkDEV As System.Windows.Forms.CheckBox
    Friend WithEvents lblHEAD As System.Windows.Forms.Label
    Friend WithEvents lblJAHR As System.Windows.Forms.Label
    Friend WithEvents lblMONAT As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents txtVONDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtBISDAT As System.Windows.Forms.TextBox
    Friend WithEvents CAL1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents GBX01 As System.Windows.Forms.GroupBox
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents rbt03 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt01 As System.Windows.Forms.RadioButton
End Class
