<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAIN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAIN))
        Me.lblTX1 = New System.Windows.Forms.Label()
        Me.txtNAME1 = New System.Windows.Forms.TextBox()
        Me.lblFIRMA = New System.Windows.Forms.Label()
        Me.lblZUSATZ = New System.Windows.Forms.Label()
        Me.txtNAME2 = New System.Windows.Forms.TextBox()
        Me.lblKONTAKT = New System.Windows.Forms.Label()
        Me.txtKONTAKT = New System.Windows.Forms.TextBox()
        Me.lblSTRASSE = New System.Windows.Forms.Label()
        Me.txtSTRASSE = New System.Windows.Forms.TextBox()
        Me.lblNOPOFA = New System.Windows.Forms.Label()
        Me.lblPLZORT = New System.Windows.Forms.Label()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtORT = New System.Windows.Forms.TextBox()
        Me.lblTELEFON = New System.Windows.Forms.Label()
        Me.txtTELEFON = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEMAIL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEMAIL2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblTX1
        '
        Me.lblTX1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTX1.Location = New System.Drawing.Point(35, 40)
        Me.lblTX1.Name = "lblTX1"
        Me.lblTX1.Size = New System.Drawing.Size(680, 60)
        Me.lblTX1.TabIndex = 0
        Me.lblTX1.Text = "Label1"
        Me.lblTX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNAME1
        '
        Me.txtNAME1.Location = New System.Drawing.Point(204, 129)
        Me.txtNAME1.Name = "txtNAME1"
        Me.txtNAME1.Size = New System.Drawing.Size(325, 21)
        Me.txtNAME1.TabIndex = 1
        '
        'lblFIRMA
        '
        Me.lblFIRMA.Location = New System.Drawing.Point(31, 129)
        Me.lblFIRMA.Name = "lblFIRMA"
        Me.lblFIRMA.Size = New System.Drawing.Size(144, 19)
        Me.lblFIRMA.TabIndex = 2
        Me.lblFIRMA.Text = "Firma:"
        Me.lblFIRMA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZUSATZ
        '
        Me.lblZUSATZ.Location = New System.Drawing.Point(31, 156)
        Me.lblZUSATZ.Name = "lblZUSATZ"
        Me.lblZUSATZ.Size = New System.Drawing.Size(144, 19)
        Me.lblZUSATZ.TabIndex = 3
        Me.lblZUSATZ.Text = "Zusatz:"
        Me.lblZUSATZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNAME2
        '
        Me.txtNAME2.Location = New System.Drawing.Point(204, 156)
        Me.txtNAME2.Name = "txtNAME2"
        Me.txtNAME2.Size = New System.Drawing.Size(325, 21)
        Me.txtNAME2.TabIndex = 4
        '
        'lblKONTAKT
        '
        Me.lblKONTAKT.Location = New System.Drawing.Point(31, 183)
        Me.lblKONTAKT.Name = "lblKONTAKT"
        Me.lblKONTAKT.Size = New System.Drawing.Size(144, 19)
        Me.lblKONTAKT.TabIndex = 5
        Me.lblKONTAKT.Text = "Kontaktperson:"
        Me.lblKONTAKT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKONTAKT
        '
        Me.txtKONTAKT.Location = New System.Drawing.Point(204, 183)
        Me.txtKONTAKT.Name = "txtKONTAKT"
        Me.txtKONTAKT.Size = New System.Drawing.Size(325, 21)
        Me.txtKONTAKT.TabIndex = 6
        '
        'lblSTRASSE
        '
        Me.lblSTRASSE.Location = New System.Drawing.Point(31, 210)
        Me.lblSTRASSE.Name = "lblSTRASSE"
        Me.lblSTRASSE.Size = New System.Drawing.Size(144, 19)
        Me.lblSTRASSE.TabIndex = 7
        Me.lblSTRASSE.Text = "Straße + Hausnr.:"
        Me.lblSTRASSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSTRASSE
        '
        Me.txtSTRASSE.Location = New System.Drawing.Point(204, 210)
        Me.txtSTRASSE.Name = "txtSTRASSE"
        Me.txtSTRASSE.Size = New System.Drawing.Size(325, 21)
        Me.txtSTRASSE.TabIndex = 8
        '
        'lblNOPOFA
        '
        Me.lblNOPOFA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNOPOFA.Location = New System.Drawing.Point(535, 212)
        Me.lblNOPOFA.Name = "lblNOPOFA"
        Me.lblNOPOFA.Size = New System.Drawing.Size(144, 19)
        Me.lblNOPOFA.TabIndex = 9
        Me.lblNOPOFA.Text = "(kein Postfach!)"
        Me.lblNOPOFA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPLZORT
        '
        Me.lblPLZORT.Location = New System.Drawing.Point(31, 237)
        Me.lblPLZORT.Name = "lblPLZORT"
        Me.lblPLZORT.Size = New System.Drawing.Size(144, 19)
        Me.lblPLZORT.TabIndex = 10
        Me.lblPLZORT.Text = "PLZ und Ort:"
        Me.lblPLZORT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(204, 237)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(78, 21)
        Me.txtPLZ.TabIndex = 11
        '
        'txtORT
        '
        Me.txtORT.Location = New System.Drawing.Point(288, 237)
        Me.txtORT.Name = "txtORT"
        Me.txtORT.Size = New System.Drawing.Size(241, 21)
        Me.txtORT.TabIndex = 12
        '
        'lblTELEFON
        '
        Me.lblTELEFON.Location = New System.Drawing.Point(31, 277)
        Me.lblTELEFON.Name = "lblTELEFON"
        Me.lblTELEFON.Size = New System.Drawing.Size(144, 19)
        Me.lblTELEFON.TabIndex = 13
        Me.lblTELEFON.Text = "Telefon (Kontaktpers.):"
        Me.lblTELEFON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTELEFON
        '
        Me.txtTELEFON.Location = New System.Drawing.Point(204, 277)
        Me.txtTELEFON.Name = "txtTELEFON"
        Me.txtTELEFON.Size = New System.Drawing.Size(162, 21)
        Me.txtTELEFON.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(31, 304)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 19)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "E-Mail (Kontaktpers.):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEMAIL
        '
        Me.txtEMAIL.Location = New System.Drawing.Point(204, 304)
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Size = New System.Drawing.Size(325, 21)
        Me.txtEMAIL.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 331)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 19)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "E-Mail wiederholen:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEMAIL2
        '
        Me.txtEMAIL2.Location = New System.Drawing.Point(204, 331)
        Me.txtEMAIL2.Name = "txtEMAIL2"
        Me.txtEMAIL2.Size = New System.Drawing.Size(325, 21)
        Me.txtEMAIL2.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = My.Resources.Resources.LIZENZ
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(204, 429)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 114)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Lizenzver- einbarung"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'butWEITER
        '
        Me.butWEITER.BackColor = System.Drawing.Color.White
        Me.butWEITER.BackgroundImage = My.Resources.Resources.GRUPPE
        Me.butWEITER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butWEITER.ForeColor = System.Drawing.Color.Navy
        Me.butWEITER.Location = New System.Drawing.Point(338, 429)
        Me.butWEITER.Name = "butWEITER"
        Me.butWEITER.Size = New System.Drawing.Size(191, 113)
        Me.butWEITER.TabIndex = 20
        Me.butWEITER.Text = "weiter zur Auswahl Lizenzumfang"
        Me.butWEITER.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butWEITER.UseVisualStyleBackColor = False
        '
        'butENDE
        '
        Me.butENDE.BackColor = System.Drawing.Color.White
        Me.butENDE.BackgroundImage = My.Resources.Resources.ENDE
        Me.butENDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butENDE.ForeColor = System.Drawing.Color.Navy
        Me.butENDE.Location = New System.Drawing.Point(31, 429)
        Me.butENDE.Name = "butENDE"
        Me.butENDE.Size = New System.Drawing.Size(117, 113)
        Me.butENDE.TabIndex = 19
        Me.butENDE.Text = "beenden"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butENDE.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(764, 601)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.txtEMAIL2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEMAIL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTELEFON)
        Me.Controls.Add(Me.lblTELEFON)
        Me.Controls.Add(Me.txtORT)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.lblPLZORT)
        Me.Controls.Add(Me.lblNOPOFA)
        Me.Controls.Add(Me.txtSTRASSE)
        Me.Controls.Add(Me.lblSTRASSE)
        Me.Controls.Add(Me.txtKONTAKT)
        Me.Controls.Add(Me.lblKONTAKT)
        Me.Controls.Add(Me.txtNAME2)
        Me.Controls.Add(Me.lblZUSATZ)
        Me.Controls.Add(Me.lblFIRMA)
        Me.Controls.Add(Me.txtNAME1)
        Me.Controls.Add(Me.lblTX1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time Registrierung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTX1 As System.Windows.Forms.Label
    Friend WithEvents txtNAME1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFIRMA As System.Windows.Forms.Label
    Friend WithEvents lblZUSATZ As System.Windows.Forms.Label
    Friend WithEvents txtNAME2 As System.Windows.Forms.TextBox
    Friend WithEvents lblKONTAKT As System.Windows.Forms.Label
    Friend WithEvents txtKONTAKT As System.Windows.Forms.TextBox
    Friend WithEvents lblSTRASSE As System.Windows.Forms.Label
    Friend WithEvents txtSTRASSE As System.Windows.Forms.TextBox
    Friend WithEvents lblNOPOFA As System.Windows.Forms.Label
    Friend WithEvents lblPLZORT As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtORT As System.Windows.Forms.TextBox
    Friend WithEvents lblTELEFON As System.Windows.Forms.Label
    Friend WithEvents txtTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEMAIL As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEMAIL2 As System.Windows.Forms.TextBox
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
