<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40300_BuchungKorrektur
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
        Me.lblPERS = New System.Windows.Forms.Label()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.lblZEIT = New System.Windows.Forms.Label()
        Me.txtZEIT = New System.Windows.Forms.TextBox()
        Me.lblKEY = New System.Windows.Forms.Label()
        Me.cbxKEY = New System.Windows.Forms.ComboBox()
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
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.BUTH04)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(770, 56)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Anwesenheit_50px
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
        Me.LBLH00.Location = New System.Drawing.Point(72, 18)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Text = "BUCHUNGSKORREKTUR"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.Neu_inaktiv_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(290, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(90, 36)
        Me.BUTH02.TabIndex = 10
        Me.BUTH02.Text = "NEU"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.bearbeiten_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(385, 11)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(120, 36)
        Me.BUTH03.TabIndex = 11
        Me.BUTH03.Text = "ÄNDERN"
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
        Me.BUTH04.Image = My.Resources.Resources.loeschen_24px1
        Me.BUTH04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH04.Location = New System.Drawing.Point(510, 11)
        Me.BUTH04.Name = "BUTH04"
        Me.BUTH04.Size = New System.Drawing.Size(120, 36)
        Me.BUTH04.TabIndex = 12
        Me.BUTH04.Text = "LÖSCHEN"
        Me.BUTH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH04.UseVisualStyleBackColor = False
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH01.Location = New System.Drawing.Point(632, 18)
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
        Me.BUTH01.Location = New System.Drawing.Point(650, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(110, 36)
        Me.BUTH01.TabIndex = 13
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
        Me.lblPERS.Size = New System.Drawing.Size(730, 21)
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.BackgroundColor = System.Drawing.Color.White
        Me.dgv01.Location = New System.Drawing.Point(20, 100)
        Me.dgv01.MultiSelect = False
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.RowHeadersVisible = False
        Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv01.Size = New System.Drawing.Size(480, 340)
        Me.dgv01.TabIndex = 1
        '
        'lblZEIT
        '
        Me.lblZEIT.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblZEIT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblZEIT.Location = New System.Drawing.Point(520, 105)
        Me.lblZEIT.Name = "lblZEIT"
        Me.lblZEIT.Size = New System.Drawing.Size(220, 21)
        Me.lblZEIT.Text = "Uhrzeit (hh:mm):"
        '
        'txtZEIT
        '
        Me.txtZEIT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtZEIT.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.txtZEIT.Location = New System.Drawing.Point(520, 128)
        Me.txtZEIT.MaxLength = 5
        Me.txtZEIT.Name = "txtZEIT"
        Me.txtZEIT.Size = New System.Drawing.Size(80, 24)
        Me.txtZEIT.TabIndex = 2
        '
        'lblKEY
        '
        Me.lblKEY.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblKEY.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.lblKEY.Location = New System.Drawing.Point(520, 165)
        Me.lblKEY.Name = "lblKEY"
        Me.lblKEY.Size = New System.Drawing.Size(220, 21)
        Me.lblKEY.Text = "Buchungsart:"
        '
        'cbxKEY
        '
        Me.cbxKEY.BackColor = System.Drawing.Color.AliceBlue
        Me.cbxKEY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxKEY.Font = New System.Drawing.Font("Trebuchet MS", 9.75!)
        Me.cbxKEY.Location = New System.Drawing.Point(520, 188)
        Me.cbxKEY.Name = "cbxKEY"
        Me.cbxKEY.Size = New System.Drawing.Size(230, 26)
        Me.cbxKEY.TabIndex = 3
        '
        'frm40300_BuchungKorrektur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(770, 460)
        Me.Controls.Add(Me.cbxKEY)
        Me.Controls.Add(Me.lblKEY)
        Me.Controls.Add(Me.txtZEIT)
        Me.Controls.Add(Me.lblZEIT)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.lblPERS)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm40300_BuchungKorrektur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Buchungskorrektur"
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
    Friend WithEvents lblPERS As System.Windows.Forms.Label
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
    Friend WithEvents lblZEIT As System.Windows.Forms.Label
    Friend WithEvents txtZEIT As System.Windows.Forms.TextBox
    Friend WithEvents lblKEY As System.Windows.Forms.Label
    Friend WithEvents cbxKEY As System.Windows.Forms.ComboBox
End Class
