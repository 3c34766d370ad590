<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFORM2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFORM2))
        Me.lblTX1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbnPLAN1 = New System.Windows.Forms.RadioButton()
        Me.rbnPLAN2 = New System.Windows.Forms.RadioButton()
        Me.rbnPLAN3 = New System.Windows.Forms.RadioButton()
        Me.rbnPLAN4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbnSEPA = New System.Windows.Forms.RadioButton()
        Me.rbnRECH = New System.Windows.Forms.RadioButton()
        Me.lblIBAN = New System.Windows.Forms.Label()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbxVERBAND = New System.Windows.Forms.ComboBox()
        Me.lblVERBNR = New System.Windows.Forms.Label()
        Me.txtVERBNR = New System.Windows.Forms.TextBox()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnPLAN1)
        Me.GroupBox1.Controls.Add(Me.rbnPLAN2)
        Me.GroupBox1.Controls.Add(Me.rbnPLAN3)
        Me.GroupBox1.Controls.Add(Me.rbnPLAN4)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 130)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lizenzumfang (monatlich):"
        '
        'rbnPLAN1
        '
        Me.rbnPLAN1.Location = New System.Drawing.Point(15, 22)
        Me.rbnPLAN1.Name = "rbnPLAN1"
        Me.rbnPLAN1.Size = New System.Drawing.Size(650, 22)
        Me.rbnPLAN1.TabIndex = 0
        Me.rbnPLAN1.UseVisualStyleBackColor = True
        '
        'rbnPLAN2
        '
        Me.rbnPLAN2.Location = New System.Drawing.Point(15, 48)
        Me.rbnPLAN2.Name = "rbnPLAN2"
        Me.rbnPLAN2.Size = New System.Drawing.Size(650, 22)
        Me.rbnPLAN2.TabIndex = 1
        Me.rbnPLAN2.UseVisualStyleBackColor = True
        '
        'rbnPLAN3
        '
        Me.rbnPLAN3.Location = New System.Drawing.Point(15, 74)
        Me.rbnPLAN3.Name = "rbnPLAN3"
        Me.rbnPLAN3.Size = New System.Drawing.Size(650, 22)
        Me.rbnPLAN3.TabIndex = 2
        Me.rbnPLAN3.UseVisualStyleBackColor = True
        '
        'rbnPLAN4
        '
        Me.rbnPLAN4.Location = New System.Drawing.Point(15, 100)
        Me.rbnPLAN4.Name = "rbnPLAN4"
        Me.rbnPLAN4.Size = New System.Drawing.Size(650, 22)
        Me.rbnPLAN4.TabIndex = 3
        Me.rbnPLAN4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnSEPA)
        Me.GroupBox2.Controls.Add(Me.rbnRECH)
        Me.GroupBox2.Controls.Add(Me.lblIBAN)
        Me.GroupBox2.Controls.Add(Me.txtIBAN)
        Me.GroupBox2.Location = New System.Drawing.Point(35, 255)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 80)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zahlungsweise:"
        '
        'rbnSEPA
        '
        Me.rbnSEPA.Checked = True
        Me.rbnSEPA.Location = New System.Drawing.Point(15, 22)
        Me.rbnSEPA.Name = "rbnSEPA"
        Me.rbnSEPA.Size = New System.Drawing.Size(260, 22)
        Me.rbnSEPA.TabIndex = 0
        Me.rbnSEPA.TabStop = True
        Me.rbnSEPA.Text = "per SEPA-Lastschrift"
        Me.rbnSEPA.UseVisualStyleBackColor = True
        '
        'rbnRECH
        '
        Me.rbnRECH.Location = New System.Drawing.Point(15, 48)
        Me.rbnRECH.Name = "rbnRECH"
        Me.rbnRECH.Size = New System.Drawing.Size(260, 22)
        Me.rbnRECH.TabIndex = 1
        Me.rbnRECH.Text = "gegen Rechnung (zzgl. 5,00 EUR)"
        Me.rbnRECH.UseVisualStyleBackColor = True
        '
        'lblIBAN
        '
        Me.lblIBAN.Location = New System.Drawing.Point(290, 22)
        Me.lblIBAN.Name = "lblIBAN"
        Me.lblIBAN.Size = New System.Drawing.Size(60, 21)
        Me.lblIBAN.TabIndex = 2
        Me.lblIBAN.Text = "IBAN:"
        Me.lblIBAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(350, 22)
        Me.txtIBAN.MaxLength = 34
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(310, 21)
        Me.txtIBAN.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbxVERBAND)
        Me.GroupBox3.Controls.Add(Me.lblVERBNR)
        Me.GroupBox3.Controls.Add(Me.txtVERBNR)
        Me.GroupBox3.Location = New System.Drawing.Point(35, 345)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(680, 60)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Verbandsmitgliedschaft:"
        '
        'cbxVERBAND
        '
        Me.cbxVERBAND.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxVERBAND.Items.AddRange(New Object() {"kein Verband", "Art Creativ", "BÜRORING", "PRISMA"})
        Me.cbxVERBAND.Location = New System.Drawing.Point(15, 24)
        Me.cbxVERBAND.Name = "cbxVERBAND"
        Me.cbxVERBAND.Size = New System.Drawing.Size(200, 21)
        Me.cbxVERBAND.TabIndex = 0
        '
        'lblVERBNR
        '
        Me.lblVERBNR.Location = New System.Drawing.Point(240, 24)
        Me.lblVERBNR.Name = "lblVERBNR"
        Me.lblVERBNR.Size = New System.Drawing.Size(130, 21)
        Me.lblVERBNR.TabIndex = 1
        Me.lblVERBNR.Text = "Mitgliedsnummer:"
        Me.lblVERBNR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVERBNR
        '
        Me.txtVERBNR.Location = New System.Drawing.Point(380, 24)
        Me.txtVERBNR.MaxLength = 48
        Me.txtVERBNR.Name = "txtVERBNR"
        Me.txtVERBNR.Size = New System.Drawing.Size(200, 21)
        Me.txtVERBNR.TabIndex = 2
        '
        'butWEITER
        '
        Me.butWEITER.BackColor = System.Drawing.Color.White
        Me.butWEITER.BackgroundImage = My.Resources.Resources.GRUPPE
        Me.butWEITER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butWEITER.ForeColor = System.Drawing.Color.Navy
        Me.butWEITER.Location = New System.Drawing.Point(524, 429)
        Me.butWEITER.Name = "butWEITER"
        Me.butWEITER.Size = New System.Drawing.Size(191, 113)
        Me.butWEITER.TabIndex = 5
        Me.butWEITER.Text = "weiter zur Bestellung"
        Me.butWEITER.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butWEITER.UseVisualStyleBackColor = False
        '
        'butENDE
        '
        Me.butENDE.BackColor = System.Drawing.Color.White
        Me.butENDE.BackgroundImage = My.Resources.Resources.ZURUECK
        Me.butENDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butENDE.ForeColor = System.Drawing.Color.Navy
        Me.butENDE.Location = New System.Drawing.Point(31, 429)
        Me.butENDE.Name = "butENDE"
        Me.butENDE.Size = New System.Drawing.Size(117, 113)
        Me.butENDE.TabIndex = 4
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butENDE.UseVisualStyleBackColor = False
        '
        'frmFORM2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(764, 601)
        Me.Controls.Add(Me.butWEITER)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTX1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFORM2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Auswahl Lizenzumfang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTX1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnPLAN1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnPLAN2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnPLAN3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnPLAN4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSEPA As System.Windows.Forms.RadioButton
    Friend WithEvents rbnRECH As System.Windows.Forms.RadioButton
    Friend WithEvents lblIBAN As System.Windows.Forms.Label
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxVERBAND As System.Windows.Forms.ComboBox
    Friend WithEvents lblVERBNR As System.Windows.Forms.Label
    Friend WithEvents txtVERBNR As System.Windows.Forms.TextBox
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents butENDE As System.Windows.Forms.Button
End Class
