<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1150_FTP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1150_FTP))
        Me.lblFTPPWD = New System.Windows.Forms.Label()
        Me.txtFTPUSR = New System.Windows.Forms.TextBox()
        Me.lblFTPUSR = New System.Windows.Forms.Label()
        Me.txtFTPADR = New System.Windows.Forms.TextBox()
        Me.lblFTPADR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.txtFTPPWD = New System.Windows.Forms.TextBox()
        Me.txtFTPSTO = New System.Windows.Forms.TextBox()
        Me.lblFTPSTO = New System.Windows.Forms.Label()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFTPPWD
        '
        Me.lblFTPPWD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTPPWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFTPPWD.Location = New System.Drawing.Point(49, 293)
        Me.lblFTPPWD.Name = "lblFTPPWD"
        Me.lblFTPPWD.Size = New System.Drawing.Size(131, 21)
        Me.lblFTPPWD.TabIndex = 36
        Me.lblFTPPWD.Text = "FTP-Passwort:"
        Me.lblFTPPWD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFTPUSR
        '
        Me.txtFTPUSR.Location = New System.Drawing.Point(218, 267)
        Me.txtFTPUSR.Name = "txtFTPUSR"
        Me.txtFTPUSR.Size = New System.Drawing.Size(312, 21)
        Me.txtFTPUSR.TabIndex = 2
        '
        'lblFTPUSR
        '
        Me.lblFTPUSR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFTPUSR.Location = New System.Drawing.Point(49, 266)
        Me.lblFTPUSR.Name = "lblFTPUSR"
        Me.lblFTPUSR.Size = New System.Drawing.Size(160, 20)
        Me.lblFTPUSR.TabIndex = 35
        Me.lblFTPUSR.Text = "FTP-Benutzername:"
        Me.lblFTPUSR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFTPADR
        '
        Me.txtFTPADR.Location = New System.Drawing.Point(218, 240)
        Me.txtFTPADR.Name = "txtFTPADR"
        Me.txtFTPADR.Size = New System.Drawing.Size(312, 21)
        Me.txtFTPADR.TabIndex = 1
        '
        'lblFTPADR
        '
        Me.lblFTPADR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFTPADR.Location = New System.Drawing.Point(49, 239)
        Me.lblFTPADR.Name = "lblFTPADR"
        Me.lblFTPADR.Size = New System.Drawing.Size(160, 20)
        Me.lblFTPADR.TabIndex = 34
        Me.lblFTPADR.Text = "Name des FTP-Servers:"
        Me.lblFTPADR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Peru
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 35)
        Me.Label1.TabIndex = 33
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
        Me.lbl02.TabIndex = 32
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
        Me.lbl01.TabIndex = 31
        Me.lbl01.Text = "FTP-Zugangsdaten"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 699
        Me.LineShape2.Y1 = 478
        Me.LineShape2.Y2 = 478
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 0
        Me.LineShape3.Y1 = 36
        Me.LineShape3.Y2 = 480
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 698
        Me.LineShape1.X2 = 698
        Me.LineShape1.Y1 = 36
        Me.LineShape1.Y2 = 480
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape3, Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(700, 480)
        Me.ShapeContainer1.TabIndex = 38
        Me.ShapeContainer1.TabStop = False
        '
        'txtFTPPWD
        '
        Me.txtFTPPWD.Location = New System.Drawing.Point(218, 294)
        Me.txtFTPPWD.Name = "txtFTPPWD"
        Me.txtFTPPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFTPPWD.Size = New System.Drawing.Size(312, 21)
        Me.txtFTPPWD.TabIndex = 3
        '
        'txtFTPSTO
        '
        Me.txtFTPSTO.Location = New System.Drawing.Point(218, 321)
        Me.txtFTPSTO.Name = "txtFTPSTO"
        Me.txtFTPSTO.Size = New System.Drawing.Size(312, 21)
        Me.txtFTPSTO.TabIndex = 4
        '
        'lblFTPSTO
        '
        Me.lblFTPSTO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFTPSTO.Location = New System.Drawing.Point(49, 320)
        Me.lblFTPSTO.Name = "lblFTPSTO"
        Me.lblFTPSTO.Size = New System.Drawing.Size(160, 20)
        Me.lblFTPSTO.TabIndex = 41
        Me.lblFTPSTO.Text = "FTP-Startordner:"
        Me.lblFTPSTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.butWEITER.TabIndex = 5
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
        Me.butENDE.TabIndex = 6
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butENDE.UseVisualStyleBackColor = True
        '
        'frm1150_FTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.txtFTPSTO)
        Me.Controls.Add(Me.lblFTPSTO)
        Me.Controls.Add(Me.txtFTPPWD)
        Me.Controls.Add(Me.lblFTPPWD)
        Me.Controls.Add(Me.txtFTPUSR)
        Me.Controls.Add(Me.lblFTPUSR)
        Me.Controls.Add(Me.txtFTPADR)
        Me.Controls.Add(Me.lblFTPADR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm1150_FTP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORDEVIK Time - FTP-Daten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFTPPWD As Label
    Friend WithEvents txtFTPUSR As TextBox
    Friend WithEvents lblFTPUSR As Label
    Friend WithEvents txtFTPADR As TextBox
    Friend WithEvents lblFTPADR As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents butWEITER As Button
    Friend WithEvents butENDE As Button
    Friend WithEvents lbl02 As Label
    Friend WithEvents lbl01 As Label
    Friend WithEvents LineShape2 As PowerPacks.LineShape
    Friend WithEvents LineShape3 As PowerPacks.LineShape
    Friend WithEvents LineShape1 As PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents txtFTPPWD As TextBox
    Friend WithEvents txtFTPSTO As TextBox
    Friend WithEvents lblFTPSTO As Label
End Class
