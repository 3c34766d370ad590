<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1100_Standort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1100_Standort))
        Me.txtSTOBEZ = New System.Windows.Forms.TextBox()
        Me.lblMABEZ = New System.Windows.Forms.Label()
        Me.txtSTONR = New System.Windows.Forms.TextBox()
        Me.lblMANR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.cbxBULA = New System.Windows.Forms.ComboBox()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSTOBEZ
        '
        Me.txtSTOBEZ.Location = New System.Drawing.Point(219, 289)
        Me.txtSTOBEZ.Name = "txtSTOBEZ"
        Me.txtSTOBEZ.Size = New System.Drawing.Size(431, 21)
        Me.txtSTOBEZ.TabIndex = 15
        '
        'lblMABEZ
        '
        Me.lblMABEZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMABEZ.Location = New System.Drawing.Point(50, 288)
        Me.lblMABEZ.Name = "lblMABEZ"
        Me.lblMABEZ.Size = New System.Drawing.Size(160, 20)
        Me.lblMABEZ.TabIndex = 22
        Me.lblMABEZ.Text = "Standortbezeichnung:"
        Me.lblMABEZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSTONR
        '
        Me.txtSTONR.Location = New System.Drawing.Point(219, 262)
        Me.txtSTONR.Name = "txtSTONR"
        Me.txtSTONR.Size = New System.Drawing.Size(76, 21)
        Me.txtSTONR.TabIndex = 14
        Me.txtSTONR.TabStop = False
        Me.txtSTONR.Text = "1"
        Me.txtSTONR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMANR
        '
        Me.lblMANR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMANR.Location = New System.Drawing.Point(50, 261)
        Me.lblMANR.Name = "lblMANR"
        Me.lblMANR.Size = New System.Drawing.Size(160, 20)
        Me.lblMANR.TabIndex = 21
        Me.lblMANR.Text = "Standortnummer:"
        Me.lblMANR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Peru
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 35)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "QUISY Time - Erste Schritte"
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
        Me.lbl02.TabIndex = 19
        Me.lbl02.Text = "Herzlich willkommen zu QUISY Time!"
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
        Me.lbl01.TabIndex = 18
        Me.lbl01.Text = "Standort erfassen"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 700
        Me.LineShape2.Y1 = 479
        Me.LineShape2.Y2 = 479
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 699
        Me.LineShape1.X2 = 699
        Me.LineShape1.Y1 = 36
        Me.LineShape1.Y2 = 480
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.LineShape3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(700, 480)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'cbxBULA
        '
        Me.cbxBULA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBULA.DropDownWidth = 200
        Me.cbxBULA.FormattingEnabled = True
        Me.cbxBULA.Location = New System.Drawing.Point(219, 318)
        Me.cbxBULA.Name = "cbxBULA"
        Me.cbxBULA.Size = New System.Drawing.Size(185, 21)
        Me.cbxBULA.TabIndex = 26
        '
        'lbl03
        '
        Me.lbl03.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl03.Location = New System.Drawing.Point(50, 318)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(131, 21)
        Me.lbl03.TabIndex = 24
        Me.lbl03.Text = "Bundesland:"
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.butWEITER.TabIndex = 16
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
        Me.butENDE.TabIndex = 17
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butENDE.UseVisualStyleBackColor = True
        '
        'frm1100_Standort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.cbxBULA)
        Me.Controls.Add(Me.lbl03)
        Me.Controls.Add(Me.txtSTOBEZ)
        Me.Controls.Add(Me.lblMABEZ)
        Me.Controls.Add(Me.txtSTONR)
        Me.Controls.Add(Me.lblMANR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm1100_Standort"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Standort"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSTOBEZ As System.Windows.Forms.TextBox
    Friend WithEvents lblMABEZ As System.Windows.Forms.Label
    Friend WithEvents txtSTONR As System.Windows.Forms.TextBox
    Friend WithEvents lblMANR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents cbxBULA As System.Windows.Forms.ComboBox
    Friend WithEvents lbl03 As System.Windows.Forms.Label
End Class
