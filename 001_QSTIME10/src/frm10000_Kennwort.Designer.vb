<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm10000_Kennwort
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10000_Kennwort))
        Me.lblPWD = New System.Windows.Forms.Label()
        Me.txtPWD = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl99 = New System.Windows.Forms.Label()
        Me.CBXWIZZ = New System.Windows.Forms.CheckBox()
        Me.txtUSR = New System.Windows.Forms.TextBox()
        Me.lblUSR = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCANCEL = New System.Windows.Forms.Button()
        Me.lblDB = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPWD
        '
        Me.lblPWD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPWD.ForeColor = System.Drawing.Color.Navy
        Me.lblPWD.Location = New System.Drawing.Point(319, 36)
        Me.lblPWD.Name = "lblPWD"
        Me.lblPWD.Size = New System.Drawing.Size(98, 33)
        Me.lblPWD.TabIndex = 1
        Me.lblPWD.Text = "Kennwort:"
        Me.lblPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPWD
        '
        Me.txtPWD.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPWD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPWD.Location = New System.Drawing.Point(426, 51)
        Me.txtPWD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(140, 23)
        Me.txtPWD.TabIndex = 1
        Me.txtPWD.UseSystemPasswordChar = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lbl99)
        Me.Panel1.Controls.Add(Me.CBXWIZZ)
        Me.Panel1.Controls.Add(Me.txtUSR)
        Me.Panel1.Controls.Add(Me.lblUSR)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Controls.Add(Me.txtPWD)
        Me.Panel1.Controls.Add(Me.butCANCEL)
        Me.Panel1.Controls.Add(Me.lblPWD)
        Me.Panel1.Location = New System.Drawing.Point(1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(934, 103)
        Me.Panel1.TabIndex = 9
        '
        'lbl99
        '
        Me.lbl99.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl99.ForeColor = System.Drawing.Color.Gray
        Me.lbl99.Location = New System.Drawing.Point(3, 67)
        Me.lbl99.Name = "lbl99"
        Me.lbl99.Size = New System.Drawing.Size(282, 24)
        Me.lbl99.TabIndex = 14
        Me.lbl99.Text = "(C) Copyright Brivivel GmbH"
        Me.lbl99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBXWIZZ
        '
        Me.CBXWIZZ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBXWIZZ.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBXWIZZ.ForeColor = System.Drawing.Color.Gray
        Me.CBXWIZZ.Location = New System.Drawing.Point(397, 80)
        Me.CBXWIZZ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBXWIZZ.Name = "CBXWIZZ"
        Me.CBXWIZZ.Size = New System.Drawing.Size(169, 20)
        Me.CBXWIZZ.TabIndex = 13
        Me.CBXWIZZ.TabStop = False
        Me.CBXWIZZ.Text = "Start-Assistenten nutzen"
        Me.CBXWIZZ.UseVisualStyleBackColor = True
        '
        'txtUSR
        '
        Me.txtUSR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtUSR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUSR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUSR.Location = New System.Drawing.Point(426, 20)
        Me.txtUSR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUSR.Name = "txtUSR"
        Me.txtUSR.Size = New System.Drawing.Size(140, 23)
        Me.txtUSR.TabIndex = 0
        '
        'lblUSR
        '
        Me.lblUSR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSR.ForeColor = System.Drawing.Color.Navy
        Me.lblUSR.Location = New System.Drawing.Point(291, 12)
        Me.lblUSR.Name = "lblUSR"
        Me.lblUSR.Size = New System.Drawing.Size(126, 33)
        Me.lblUSR.TabIndex = 10
        Me.lblUSR.Text = "Benutzername:"
        Me.lblUSR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.quisytime_logo
        Me.PictureBox1.Location = New System.Drawing.Point(0, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(285, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'butOK
        '
        Me.butOK.FlatAppearance.BorderSize = 0
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOK.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butOK.Image = My.Resources.Resources.Start_inaktiv_24px
        Me.butOK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butOK.Location = New System.Drawing.Point(598, 27)
        Me.butOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(123, 48)
        Me.butOK.TabIndex = 2
        Me.butOK.Text = "O K"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCANCEL
        '
        Me.butCANCEL.FlatAppearance.BorderSize = 0
        Me.butCANCEL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCANCEL.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCANCEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butCANCEL.Image = My.Resources.Resources.beenden_24px
        Me.butCANCEL.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butCANCEL.Location = New System.Drawing.Point(764, 30)
        Me.butCANCEL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butCANCEL.Name = "butCANCEL"
        Me.butCANCEL.Size = New System.Drawing.Size(123, 45)
        Me.butCANCEL.TabIndex = 3
        Me.butCANCEL.Text = "abbrechen"
        Me.butCANCEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butCANCEL.UseVisualStyleBackColor = True
        '
        'lblDB
        '
        Me.lblDB.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDB.ForeColor = System.Drawing.Color.Gray
        Me.lblDB.Location = New System.Drawing.Point(30, 106)
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Size = New System.Drawing.Size(858, 17)
        Me.lblDB.TabIndex = 10
        Me.lblDB.Text = "warte..."
        Me.lblDB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm10000_Kennwort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(934, 167)
        Me.Controls.Add(Me.lblDB)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm10000_Kennwort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Bitte Kennwort eingeben"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPWD As System.Windows.Forms.Label
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents butCANCEL As System.Windows.Forms.Button
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUSR As System.Windows.Forms.TextBox
    Friend WithEvents lblUSR As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CBXWIZZ As CheckBox
    Friend WithEvents lbl99 As Label
    Friend WithEvents lblDB As Label
End Class
