<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm30200_PEP_Stempeluhr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm30200_PEP_Stempeluhr))
        Me.lblHEAD = New System.Windows.Forms.Label()
        Me.lblBISPN = New System.Windows.Forms.Label()
        Me.lblVONPN = New System.Windows.Forms.Label()
        Me.lblBISABTL = New System.Windows.Forms.Label()
        Me.lblVONABTL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVONDAT = New System.Windows.Forms.Label()
        Me.txtPWD = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.prb01 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.txtVONDAT = New System.Windows.Forms.TextBox()
        Me.txtBISDAT = New System.Windows.Forms.TextBox()
        Me.txtVONABTL = New System.Windows.Forms.TextBox()
        Me.butVONABTL = New System.Windows.Forms.Button()
        Me.txtBISABTL = New System.Windows.Forms.TextBox()
        Me.butBISABTL = New System.Windows.Forms.Button()
        Me.butBISPN = New System.Windows.Forms.Button()
        Me.txtBISPN = New System.Windows.Forms.TextBox()
        Me.butVONPN = New System.Windows.Forms.Button()
        Me.txtVONPN = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHEAD
        '
        Me.lblHEAD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblHEAD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEAD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.lblHEAD.Location = New System.Drawing.Point(89, 164)
        Me.lblHEAD.Name = "lblHEAD"
        Me.lblHEAD.Size = New System.Drawing.Size(449, 71)
        Me.lblHEAD.TabIndex = 523
        Me.lblHEAD.Text = resources.GetString("lblHEAD.Text")
        Me.lblHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBISPN
        '
        Me.lblBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISPN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISPN.Location = New System.Drawing.Point(200, 433)
        Me.lblBISPN.Name = "lblBISPN"
        Me.lblBISPN.Size = New System.Drawing.Size(121, 21)
        Me.lblBISPN.TabIndex = 537
        Me.lblBISPN.Text = "bis Personalnr.:"
        Me.lblBISPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONPN
        '
        Me.lblVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONPN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONPN.Location = New System.Drawing.Point(200, 406)
        Me.lblVONPN.Name = "lblVONPN"
        Me.lblVONPN.Size = New System.Drawing.Size(121, 21)
        Me.lblVONPN.TabIndex = 535
        Me.lblVONPN.Text = "von Personalnr.:"
        Me.lblVONPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBISABTL
        '
        Me.lblBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBISABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBISABTL.Location = New System.Drawing.Point(200, 369)
        Me.lblBISABTL.Name = "lblBISABTL"
        Me.lblBISABTL.Size = New System.Drawing.Size(121, 21)
        Me.lblBISABTL.TabIndex = 533
        Me.lblBISABTL.Text = "bis Abteilung:"
        Me.lblBISABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONABTL
        '
        Me.lblVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONABTL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONABTL.Location = New System.Drawing.Point(200, 342)
        Me.lblVONABTL.Name = "lblVONABTL"
        Me.lblVONABTL.Size = New System.Drawing.Size(121, 21)
        Me.lblVONABTL.TabIndex = 531
        Me.lblVONABTL.Text = "von Abteilung:"
        Me.lblVONABTL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(200, 308)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 21)
        Me.Label1.TabIndex = 530
        Me.Label1.Text = "bis Datum:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVONDAT
        '
        Me.lblVONDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVONDAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblVONDAT.Location = New System.Drawing.Point(200, 279)
        Me.lblVONDAT.Name = "lblVONDAT"
        Me.lblVONDAT.Size = New System.Drawing.Size(121, 21)
        Me.lblVONDAT.TabIndex = 528
        Me.lblVONDAT.Text = "von Datum:"
        Me.lblVONDAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPWD
        '
        Me.txtPWD.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPWD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.txtPWD.Location = New System.Drawing.Point(327, 481)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(102, 23)
        Me.txtPWD.TabIndex = 10
        Me.txtPWD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPWD.UseSystemPasswordChar = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(200, 481)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 21)
        Me.Label2.TabIndex = 541
        Me.Label2.Text = "Funktionskennwort:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prb01
        '
        Me.prb01.ForeColor = System.Drawing.Color.Blue
        Me.prb01.Location = New System.Drawing.Point(92, 530)
        Me.prb01.Name = "prb01"
        Me.prb01.Size = New System.Drawing.Size(441, 18)
        Me.prb01.TabIndex = 542
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(674, 56)
        Me.Panel1.TabIndex = 543
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Uebernahme_Planzeit_24px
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
        Me.LBLH00.Size = New System.Drawing.Size(207, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "ÜBERNEHME EINSATZPLAN"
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
        Me.BUTH02.Image = My.Resources.Resources.speichern_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(390, 13)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(134, 36)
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
        Me.BUTH01.Location = New System.Drawing.Point(555, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 36)
        Me.BUTH01.TabIndex = 11
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(459, 279)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 544
        '
        'txtVONDAT
        '
        Me.txtVONDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONDAT.Location = New System.Drawing.Point(325, 279)
        Me.txtVONDAT.Name = "txtVONDAT"
        Me.txtVONDAT.Size = New System.Drawing.Size(103, 23)
        Me.txtVONDAT.TabIndex = 1
        '
        'txtBISDAT
        '
        Me.txtBISDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISDAT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISDAT.Location = New System.Drawing.Point(325, 309)
        Me.txtBISDAT.Name = "txtBISDAT"
        Me.txtBISDAT.Size = New System.Drawing.Size(103, 23)
        Me.txtBISDAT.TabIndex = 2
        '
        'txtVONABTL
        '
        Me.txtVONABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONABTL.Location = New System.Drawing.Point(325, 342)
        Me.txtVONABTL.Name = "txtVONABTL"
        Me.txtVONABTL.Size = New System.Drawing.Size(103, 23)
        Me.txtVONABTL.TabIndex = 3
        '
        'butVONABTL
        '
        Me.butVONABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONABTL.Location = New System.Drawing.Point(434, 342)
        Me.butVONABTL.Name = "butVONABTL"
        Me.butVONABTL.Size = New System.Drawing.Size(32, 23)
        Me.butVONABTL.TabIndex = 4
        Me.butVONABTL.Text = "..."
        Me.butVONABTL.UseVisualStyleBackColor = True
        '
        'txtBISABTL
        '
        Me.txtBISABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISABTL.Location = New System.Drawing.Point(325, 371)
        Me.txtBISABTL.Name = "txtBISABTL"
        Me.txtBISABTL.Size = New System.Drawing.Size(103, 23)
        Me.txtBISABTL.TabIndex = 5
        '
        'butBISABTL
        '
        Me.butBISABTL.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISABTL.Location = New System.Drawing.Point(434, 369)
        Me.butBISABTL.Name = "butBISABTL"
        Me.butBISABTL.Size = New System.Drawing.Size(32, 23)
        Me.butBISABTL.TabIndex = 6
        Me.butBISABTL.Text = "..."
        Me.butBISABTL.UseVisualStyleBackColor = True
        '
        'butBISPN
        '
        Me.butBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBISPN.Location = New System.Drawing.Point(434, 431)
        Me.butBISPN.Name = "butBISPN"
        Me.butBISPN.Size = New System.Drawing.Size(32, 23)
        Me.butBISPN.TabIndex = 9
        Me.butBISPN.Text = "..."
        Me.butBISPN.UseVisualStyleBackColor = True
        '
        'txtBISPN
        '
        Me.txtBISPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBISPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBISPN.Location = New System.Drawing.Point(325, 433)
        Me.txtBISPN.Name = "txtBISPN"
        Me.txtBISPN.Size = New System.Drawing.Size(103, 23)
        Me.txtBISPN.TabIndex = 8
        '
        'butVONPN
        '
        Me.butVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVONPN.Location = New System.Drawing.Point(434, 404)
        Me.butVONPN.Name = "butVONPN"
        Me.butVONPN.Size = New System.Drawing.Size(32, 23)
        Me.butVONPN.TabIndex = 7
        Me.butVONPN.Text = "..."
        Me.butVONPN.UseVisualStyleBackColor = True
        '
        'txtVONPN
        '
        Me.txtVONPN.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVONPN.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVONPN.Location = New System.Drawing.Point(325, 404)
        Me.txtVONPN.Name = "txtVONPN"
        Me.txtVONPN.Size = New System.Drawing.Size(103, 23)
        Me.txtVONPN.TabIndex = 6
        '
        'frm30200_PEP_Stempeluhr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(673, 590)
        Me.Controls.Add(Me.butBISPN)
        Me.Controls.Add(Me.txtBISPN)
        Me.Controls.Add(Me.butVONPN)
        Me.Controls.Add(Me.txtVONPN)
        Me.Controls.Add(Me.butBISABTL)
        Me.Controls.Add(Me.txtBISABTL)
        Me.Controls.Add(Me.butVONABTL)
        Me.Controls.Add(Me.txtVONABTL)
        Me.Controls.Add(Me.txtBISDAT)
        Me.Controls.Add(Me.txtVONDAT)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.prb01)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.lblBISPN)
        Me.Controls.Add(Me.lblVONPN)
        Me.Controls.Add(Me.lblBISABTL)
        Me.Controls.Add(Me.lblVONABTL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblVONDAT)
        Me.Controls.Add(Me.lblHEAD)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm30200_PEP_Stempeluhr"
        Me.Text = "QUISY Time - Übernehme Einsatzplan in Stempeluhr"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHEAD As System.Windows.Forms.Label
    Friend WithEvents lblBISPN As System.Windows.Forms.Label
    Friend WithEvents lblVONPN As System.Windows.Forms.Label
    Friend WithEvents lblBISABTL As System.Windows.Forms.Label
    Friend WithEvents lblVONABTL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVONDAT As System.Windows.Forms.Label
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtVONDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtBISDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtVONABTL As System.Windows.Forms.TextBox
    Friend WithEvents butVONABTL As System.Windows.Forms.Button
    Friend WithEvents txtBISABTL As System.Windows.Forms.TextBox
    Friend WithEvents butBISABTL As System.Windows.Forms.Button
    Friend WithEvents butBISPN As System.Windows.Forms.Button
    Friend WithEvents txtBISPN As System.Windows.Forms.TextBox
    Friend WithEvents butVONPN As System.Windows.Forms.Button
    Friend WithEvents txtVONPN As System.Windows.Forms.TextBox
End Class
