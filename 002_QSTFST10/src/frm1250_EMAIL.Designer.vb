<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1250_EMAIL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1250_EMAIL))
        Me.txtSMTPPORT = New System.Windows.Forms.TextBox()
        Me.lblSMTPPORT = New System.Windows.Forms.Label()
        Me.txtSMTPPWD = New System.Windows.Forms.TextBox()
        Me.lblSMTPPWD = New System.Windows.Forms.Label()
        Me.txtSMTPUSR = New System.Windows.Forms.TextBox()
        Me.lblSMTPUSR = New System.Windows.Forms.Label()
        Me.txtSMTPADR = New System.Windows.Forms.TextBox()
        Me.lblSMTPADR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.chkSMTPSSL = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.txtEMEIG = New System.Windows.Forms.TextBox()
        Me.lblEMEIG = New System.Windows.Forms.Label()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSMTPPORT
        '
        Me.txtSMTPPORT.Location = New System.Drawing.Point(218, 309)
        Me.txtSMTPPORT.Name = "txtSMTPPORT"
        Me.txtSMTPPORT.Size = New System.Drawing.Size(75, 21)
        Me.txtSMTPPORT.TabIndex = 4
        '
        'lblSMTPPORT
        '
        Me.lblSMTPPORT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSMTPPORT.Location = New System.Drawing.Point(50, 308)
        Me.lblSMTPPORT.Name = "lblSMTPPORT"
        Me.lblSMTPPORT.Size = New System.Drawing.Size(160, 20)
        Me.lblSMTPPORT.TabIndex = 54
        Me.lblSMTPPORT.Text = "Port-Nummer:"
        Me.lblSMTPPORT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMTPPWD
        '
        Me.txtSMTPPWD.Location = New System.Drawing.Point(218, 282)
        Me.txtSMTPPWD.Name = "txtSMTPPWD"
        Me.txtSMTPPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPWD.Size = New System.Drawing.Size(312, 21)
        Me.txtSMTPPWD.TabIndex = 3
        '
        'lblSMTPPWD
        '
        Me.lblSMTPPWD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPPWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSMTPPWD.Location = New System.Drawing.Point(50, 281)
        Me.lblSMTPPWD.Name = "lblSMTPPWD"
        Me.lblSMTPPWD.Size = New System.Drawing.Size(131, 21)
        Me.lblSMTPPWD.TabIndex = 51
        Me.lblSMTPPWD.Text = "Passwort:"
        Me.lblSMTPPWD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMTPUSR
        '
        Me.txtSMTPUSR.Location = New System.Drawing.Point(218, 255)
        Me.txtSMTPUSR.Name = "txtSMTPUSR"
        Me.txtSMTPUSR.Size = New System.Drawing.Size(312, 21)
        Me.txtSMTPUSR.TabIndex = 2
        '
        'lblSMTPUSR
        '
        Me.lblSMTPUSR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSMTPUSR.Location = New System.Drawing.Point(50, 254)
        Me.lblSMTPUSR.Name = "lblSMTPUSR"
        Me.lblSMTPUSR.Size = New System.Drawing.Size(160, 20)
        Me.lblSMTPUSR.TabIndex = 50
        Me.lblSMTPUSR.Text = "Benutzername:"
        Me.lblSMTPUSR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMTPADR
        '
        Me.txtSMTPADR.Location = New System.Drawing.Point(218, 228)
        Me.txtSMTPADR.Name = "txtSMTPADR"
        Me.txtSMTPADR.Size = New System.Drawing.Size(312, 21)
        Me.txtSMTPADR.TabIndex = 1
        '
        'lblSMTPADR
        '
        Me.lblSMTPADR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSMTPADR.Location = New System.Drawing.Point(50, 227)
        Me.lblSMTPADR.Name = "lblSMTPADR"
        Me.lblSMTPADR.Size = New System.Drawing.Size(160, 20)
        Me.lblSMTPADR.TabIndex = 49
        Me.lblSMTPADR.Text = "Name des SMTP-Servers:"
        Me.lblSMTPADR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Peru
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 35)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "NORDEVIK Time - Erste Schritte"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl02
        '
        Me.lbl02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl02.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl02.Location = New System.Drawing.Point(50, 115)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(600, 100)
        Me.lbl02.TabIndex = 47
        Me.lbl02.Text = "Herzlich willkommen zu NORDEVIK Time!"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl01
        '
        Me.lbl01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl01.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(50, 80)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(600, 35)
        Me.lbl01.TabIndex = 46
        Me.lbl01.Text = "Email-Zugangsdaten"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSMTPSSL
        '
        Me.chkSMTPSSL.AutoSize = True
        Me.chkSMTPSSL.Location = New System.Drawing.Point(517, 314)
        Me.chkSMTPSSL.Name = "chkSMTPSSL"
        Me.chkSMTPSSL.Size = New System.Drawing.Size(15, 14)
        Me.chkSMTPSSL.TabIndex = 5
        Me.chkSMTPSSL.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(349, 310)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "SSL-Verschlüsselung:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 0
        Me.LineShape3.Y1 = 35
        Me.LineShape3.Y2 = 479
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 699
        Me.LineShape2.Y1 = 479
        Me.LineShape2.Y2 = 479
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 699
        Me.LineShape1.X2 = 699
        Me.LineShape1.Y1 = 35
        Me.LineShape1.Y2 = 479
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.LineShape3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(700, 480)
        Me.ShapeContainer1.TabIndex = 57
        Me.ShapeContainer1.TabStop = False
        '
        'txtEMEIG
        '
        Me.txtEMEIG.Location = New System.Drawing.Point(218, 336)
        Me.txtEMEIG.Name = "txtEMEIG"
        Me.txtEMEIG.Size = New System.Drawing.Size(312, 21)
        Me.txtEMEIG.TabIndex = 6
        '
        'lblEMEIG
        '
        Me.lblEMEIG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEMEIG.Location = New System.Drawing.Point(50, 335)
        Me.lblEMEIG.Name = "lblEMEIG"
        Me.lblEMEIG.Size = New System.Drawing.Size(160, 20)
        Me.lblEMEIG.TabIndex = 59
        Me.lblEMEIG.Text = "Eigene E-Mail-Adresse:"
        Me.lblEMEIG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butWEITER
        '
        Me.butWEITER.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWEITER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butWEITER.Image = My.Resources.Resources.rechts_24px
        Me.butWEITER.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butWEITER.Location = New System.Drawing.Point(550, 370)
        Me.butWEITER.Name = "butWEITER"
        Me.butWEITER.Size = New System.Drawing.Size(100, 71)
        Me.butWEITER.TabIndex = 6
        Me.butWEITER.Text = "weiter"
        Me.butWEITER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butWEITER.UseVisualStyleBackColor = True
        '
        'butENDE
        '
        Me.butENDE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butENDE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butENDE.Image = My.Resources.Resources.links_24px
        Me.butENDE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butENDE.Location = New System.Drawing.Point(50, 370)
        Me.butENDE.Name = "butENDE"
        Me.butENDE.Size = New System.Drawing.Size(100, 71)
        Me.butENDE.TabIndex = 7
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butENDE.UseVisualStyleBackColor = True
        '
        'frm1250_EMAIL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.txtEMEIG)
        Me.Controls.Add(Me.lblEMEIG)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkSMTPSSL)
        Me.Controls.Add(Me.txtSMTPPORT)
        Me.Controls.Add(Me.lblSMTPPORT)
        Me.Controls.Add(Me.txtSMTPPWD)
        Me.Controls.Add(Me.lblSMTPPWD)
        Me.Controls.Add(Me.txtSMTPUSR)
        Me.Controls.Add(Me.lblSMTPUSR)
        Me.Controls.Add(Me.txtSMTPADR)
        Me.Controls.Add(Me.lblSMTPADR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm1250_EMAIL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORDEVIK Time - Email-Zugangsdaten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSMTPPORT As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPPORT As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPWD As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPPWD As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUSR As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPUSR As System.Windows.Forms.Label
    Friend WithEvents txtSMTPADR As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPADR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents chkSMTPSSL As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents txtEMEIG As System.Windows.Forms.TextBox
    Friend WithEvents lblEMEIG As System.Windows.Forms.Label
End Class
