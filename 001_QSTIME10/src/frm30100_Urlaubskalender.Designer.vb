<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm30100_Urlaubskalender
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.BUTH04 = New System.Windows.Forms.Button()
        Me.BUTH05 = New System.Windows.Forms.Button()
        Me.lblJAHR = New System.Windows.Forms.Label()
        Me.lblPERS = New System.Windows.Forms.Label()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.lblTYP = New System.Windows.Forms.Label()
        Me.cbxTYP = New System.Windows.Forms.ComboBox()
        Me.lblBEMERK = New System.Windows.Forms.Label()
        Me.txtBEMERK = New System.Windows.Forms.TextBox()
        Me.lblLEGENDE = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.lblJAHR)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH04)
        Me.Panel1.Controls.Add(Me.BUTH05)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1260, 56)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Urlaubsantrag_50px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(75, 18)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Text = "PERSONALKALENDER"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.Datum_zurueck_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(320, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(160, 36)
        Me.BUTH02.TabIndex = 10
        Me.BUTH02.Text = "JAHR ZURÜCK"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'lblJAHR
        '
        Me.lblJAHR.AutoSize = True
        Me.lblJAHR.BackColor = System.Drawing.Color.Transparent
        Me.lblJAHR.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblJAHR.ForeColor = System.Drawing.Color.White
        Me.lblJAHR.Location = New System.Drawing.Point(485, 18)
        Me.lblJAHR.Name = "lblJAHR"
        Me.lblJAHR.Text = ""
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.Datum_vor_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(545, 11)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(135, 36)
        Me.BUTH03.TabIndex = 11
        Me.BUTH03.Text = "JAHR VOR"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH03.UseVisualStyleBackColor = False
        '
        'BUTH04
        '
        Me.BUTH04.BackColor = System.Drawing.Color.Transparent
        Me.BUTH04.FlatAppearance.BorderSize = 0
        Me.BUTH04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH04.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH04.ForeColor = System.Drawing.Color.White
        Me.BUTH04.Image = My.Resources.Resources.speichern_24px
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(700, 11)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(150, 36)
        Me.BUTH04.TabIndex = 12
        Me.BUTH04.Text = "EINTRAGEN"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH04.UseVisualStyleBackColor = False
        '
        'BUTH05
        '
        Me.BUTH05.BackColor = System.Drawing.Color.Transparent
        Me.BUTH05.FlatAppearance.BorderSize = 0
        Me.BUTH05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH05.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH05.ForeColor = System.Drawing.Color.White
        Me.BUTH05.Image = My.Resources.Resources.loeschen_24px1
        Me.BUTH05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH05.Location = New System.Drawing.Point(860, 11)
        Me.BUTH05.Name = "BUTH05"
        Me.BUTH05.Size = New System.Drawing.Size(150, 36)
        Me.BUTH05.TabIndex = 13
        Me.BUTH05.Text = "ENTFERNEN"
        Me.BUTH05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH05.UseVisualStyleBackColor = False
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH01.Location = New System.Drawing.Point(1020, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Text = "|"
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(1040, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(110, 36)
        Me.BUTH01.TabIndex = 14
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblPERS
        '
        Me.lblPERS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPERS.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblPERS.Location = New System.Drawing.Point(20, 70)
        Me.lblPERS.Name = "lblPERS"
        Me.lblPERS.Size = New System.Drawing.Size(1220, 21)
        Me.lblPERS.Text = ""
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.AllowUserToResizeRows = False
        Me.dgv01.BackgroundColor = System.Drawing.Color.White
        Me.dgv01.Location = New System.Drawing.Point(20, 100)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.RowHeadersVisible = False
        Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv01.Size = New System.Drawing.Size(1220, 300)
        Me.dgv01.TabIndex = 1
        '
        'lblTYP
        '
        Me.lblTYP.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblTYP.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblTYP.Location = New System.Drawing.Point(20, 420)
        Me.lblTYP.Name = "lblTYP"
        Me.lblTYP.Size = New System.Drawing.Size(150, 21)
        Me.lblTYP.Text = "Abwesenheitsart:"
        '
        'cbxTYP
        '
        Me.cbxTYP.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxTYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTYP.Location = New System.Drawing.Point(175, 418)
        Me.cbxTYP.Name = "cbxTYP"
        Me.cbxTYP.Size = New System.Drawing.Size(200, 21)
        Me.cbxTYP.TabIndex = 2
        '
        'lblBEMERK
        '
        Me.lblBEMERK.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBEMERK.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblBEMERK.Location = New System.Drawing.Point(400, 420)
        Me.lblBEMERK.Name = "lblBEMERK"
        Me.lblBEMERK.Size = New System.Drawing.Size(110, 21)
        Me.lblBEMERK.Text = "Bemerkung:"
        '
        'txtBEMERK
        '
        Me.txtBEMERK.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBEMERK.Location = New System.Drawing.Point(515, 418)
        Me.txtBEMERK.MaxLength = 255
        Me.txtBEMERK.Name = "txtBEMERK"
        Me.txtBEMERK.Size = New System.Drawing.Size(400, 21)
        Me.txtBEMERK.TabIndex = 3
        '
        'lblLEGENDE
        '
        Me.lblLEGENDE.ForeColor = System.Drawing.Color.Gray
        Me.lblLEGENDE.Location = New System.Drawing.Point(20, 455)
        Me.lblLEGENDE.Name = "lblLEGENDE"
        Me.lblLEGENDE.Size = New System.Drawing.Size(1220, 40)
        Me.lblLEGENDE.Text = "U Urlaub   H 1/2 Urlaubstag   S Sonderurlaub   Z Zeitausgleich   K krank   C Kind krank   L Berufsschule   B Fortbildung   F Fehlzeit   W Ausgl.Wo.Arb.Zeit   A Urlaubsantrag offen" & vbCrLf & "Tage markieren und EINTRAGEN oder ENTFERNEN wählen."
        '
        'frm30100_Urlaubskalender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1260, 510)
        Me.Controls.Add(Me.lblLEGENDE)
        Me.Controls.Add(Me.txtBEMERK)
        Me.Controls.Add(Me.lblBEMERK)
        Me.Controls.Add(Me.cbxTYP)
        Me.Controls.Add(Me.lblTYP)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.lblPERS)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Name = "frm30100_Urlaubskalender"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Personalkalender"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents BUTH02 As System.Windows.Forms.Button
    Friend WithEvents BUTH03 As System.Windows.Forms.Button
    Friend WithEvents BUTH04 As System.Windows.Forms.Button
    Friend WithEvents BUTH05 As System.Windows.Forms.Button
    Friend WithEvents lblJAHR As System.Windows.Forms.Label
    Friend WithEvents lblPERS As System.Windows.Forms.Label
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents lblTYP As System.Windows.Forms.Label
    Friend WithEvents cbxTYP As System.Windows.Forms.ComboBox
    Friend WithEvents lblBEMERK As System.Windows.Forms.Label
    Friend WithEvents txtBEMERK As System.Windows.Forms.TextBox
    Friend WithEvents lblLEGENDE As System.Windows.Forms.Label
End Class
