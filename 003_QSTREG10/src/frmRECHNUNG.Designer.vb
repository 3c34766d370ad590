<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRECHNUNG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRECHNUNG))
        Me.lblTX1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMWST = New System.Windows.Forms.Label()
        Me.lblZUSATZ = New System.Windows.Forms.Label()
        Me.lblAUSWAHL = New System.Windows.Forms.Label()
        Me.cbxLIZENZ = New System.Windows.Forms.CheckBox()
        Me.lblDATEN = New System.Windows.Forms.Label()
        Me.txtWVK1 = New System.Windows.Forms.TextBox()
        Me.lblVK = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.txtWVK2 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTX1
        '
        Me.lblTX1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTX1.Location = New System.Drawing.Point(35, 40)
        Me.lblTX1.Name = "lblTX1"
        Me.lblTX1.Size = New System.Drawing.Size(680, 60)
        Me.lblTX1.TabIndex = 2
        Me.lblTX1.Text = "Label1"
        Me.lblTX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMWST)
        Me.GroupBox1.Controls.Add(Me.lblZUSATZ)
        Me.GroupBox1.Controls.Add(Me.lblAUSWAHL)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 119)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 119)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ihre Auswahl:"
        '
        'lblMWST
        '
        Me.lblMWST.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMWST.Location = New System.Drawing.Point(6, 81)
        Me.lblMWST.Name = "lblMWST"
        Me.lblMWST.Size = New System.Drawing.Size(548, 22)
        Me.lblMWST.TabIndex = 2
        Me.lblMWST.Text = "Alle Preise verstehen sich zuzüglich der gesetzlichen Mehrwertsteuer."
        Me.lblMWST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZUSATZ
        '
        Me.lblZUSATZ.Location = New System.Drawing.Point(6, 49)
        Me.lblZUSATZ.Name = "lblZUSATZ"
        Me.lblZUSATZ.Size = New System.Drawing.Size(395, 22)
        Me.lblZUSATZ.TabIndex = 1
        Me.lblZUSATZ.Text = "zusätzliche Monatsgebühr Zahlung gegen Rechnung  5,00 EUR"
        Me.lblZUSATZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblZUSATZ.Visible = False
        '
        'lblAUSWAHL
        '
        Me.lblAUSWAHL.Location = New System.Drawing.Point(6, 27)
        Me.lblAUSWAHL.Name = "lblAUSWAHL"
        Me.lblAUSWAHL.Size = New System.Drawing.Size(292, 22)
        Me.lblAUSWAHL.TabIndex = 0
        Me.lblAUSWAHL.Text = "Label1"
        Me.lblAUSWAHL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxLIZENZ
        '
        Me.cbxLIZENZ.Location = New System.Drawing.Point(31, 326)
        Me.cbxLIZENZ.Name = "cbxLIZENZ"
        Me.cbxLIZENZ.Size = New System.Drawing.Size(554, 26)
        Me.cbxLIZENZ.TabIndex = 24
        Me.cbxLIZENZ.Text = "Wir haben die Lizenzvereinbarung durchgelesen und akzeptieren sie."
        Me.cbxLIZENZ.UseVisualStyleBackColor = True
        '
        'lblDATEN
        '
        Me.lblDATEN.Location = New System.Drawing.Point(35, 355)
        Me.lblDATEN.Name = "lblDATEN"
        Me.lblDATEN.Size = New System.Drawing.Size(680, 55)
        Me.lblDATEN.TabIndex = 25
        Me.lblDATEN.Text = resources.GetString("lblDATEN.Text")
        Me.lblDATEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWVK1
        '
        Me.txtWVK1.Location = New System.Drawing.Point(35, 253)
        Me.txtWVK1.MaxLength = 5
        Me.txtWVK1.Name = "txtWVK1"
        Me.txtWVK1.Size = New System.Drawing.Size(93, 21)
        Me.txtWVK1.TabIndex = 27
        '
        'lblVK
        '
        Me.lblVK.Location = New System.Drawing.Point(151, 253)
        Me.lblVK.Name = "lblVK"
        Me.lblVK.Size = New System.Drawing.Size(564, 77)
        Me.lblVK.TabIndex = 28
        Me.lblVK.Text = "Label1"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.BackgroundImage = My.Resources.Resources.BESTELLEN
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(478, 429)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(237, 114)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "kostenpflichtig bestellen"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.BackgroundImage = My.Resources.Resources.DRUCKEN
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(331, 429)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 114)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "Bestellung Druckvorschau"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = My.Resources.Resources.LIZENZ
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(181, 429)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 114)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Lizenzver- einbarung"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.butENDE.TabIndex = 21
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butENDE.UseVisualStyleBackColor = False
        '
        'txtWVK2
        '
        Me.txtWVK2.Location = New System.Drawing.Point(35, 280)
        Me.txtWVK2.MaxLength = 5
        Me.txtWVK2.Name = "txtWVK2"
        Me.txtWVK2.Size = New System.Drawing.Size(93, 21)
        Me.txtWVK2.TabIndex = 30
        '
        'frmRECHNUNG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(764, 601)
        Me.Controls.Add(Me.txtWVK2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lblVK)
        Me.Controls.Add(Me.txtWVK1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lblDATEN)
        Me.Controls.Add(Me.cbxLIZENZ)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lblTX1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRECHNUNG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - kostenpflichtig bestellen"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTX1 As System.Windows.Forms.Label
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAUSWAHL As System.Windows.Forms.Label
    Friend WithEvents lblZUSATZ As System.Windows.Forms.Label
    Friend WithEvents lblMWST As System.Windows.Forms.Label
    Friend WithEvents cbxLIZENZ As System.Windows.Forms.CheckBox
    Friend WithEvents lblDATEN As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtWVK1 As System.Windows.Forms.TextBox
    Friend WithEvents lblVK As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtWVK2 As System.Windows.Forms.TextBox
End Class
