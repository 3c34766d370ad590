<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1025_Datenbank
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1025_Datenbank))
        Me.txtDB = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lblDB = New System.Windows.Forms.Label()
        Me.butDB = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtDB
        '
        Me.txtDB.Location = New System.Drawing.Point(50, 289)
        Me.txtDB.Name = "txtDB"
        Me.txtDB.Size = New System.Drawing.Size(553, 21)
        Me.txtDB.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Peru
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 35)
        Me.Label1.TabIndex = 27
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
        Me.lbl02.TabIndex = 26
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
        Me.lbl01.TabIndex = 25
        Me.lbl01.Text = "Datenbank auswählen"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDB
        '
        Me.lblDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDB.Location = New System.Drawing.Point(50, 257)
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Size = New System.Drawing.Size(390, 22)
        Me.lblDB.TabIndex = 28
        Me.lblDB.Text = "Bitte die Datenbank  QTMFIL10.accdb  auswählen:"
        '
        'butDB
        '
        Me.butDB.Location = New System.Drawing.Point(609, 288)
        Me.butDB.Name = "butDB"
        Me.butDB.Size = New System.Drawing.Size(40, 23)
        Me.butDB.TabIndex = 2
        Me.butDB.Text = "..."
        Me.butDB.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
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
        Me.butWEITER.TabIndex = 3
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
        Me.butENDE.TabIndex = 4
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butENDE.UseVisualStyleBackColor = True
        '
        'frm1025_Datenbank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.butDB)
        Me.Controls.Add(Me.lblDB)
        Me.Controls.Add(Me.txtDB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm1025_Datenbank"
        Me.ShowInTaskbar = False
        Me.Text = "NORDEVIK Time - Datenbank"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDB As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents lblDB As System.Windows.Forms.Label
    Friend WithEvents butDB As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
