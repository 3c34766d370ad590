<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm90100_Hilfe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm90100_Hilfe))
        Me.lblHILFE = New System.Windows.Forms.Label()
        Me.lblHOT = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.txtLIZ = New System.Windows.Forms.TextBox()
        Me.butENDE = New System.Windows.Forms.Button()
        Me.butFERN = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblREV = New System.Windows.Forms.Label()
        Me.butHANDBUCH = New System.Windows.Forms.Button()
        Me.lblBASEPATH = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblHILFE
        '
        Me.lblHILFE.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHILFE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHILFE.Location = New System.Drawing.Point(91, 29)
        Me.lblHILFE.Name = "lblHILFE"
        Me.lblHILFE.Size = New System.Drawing.Size(420, 55)
        Me.lblHILFE.TabIndex = 0
        Me.lblHILFE.Text = "Wir helfen Ihnen gerne, wenn Sie Fragen zum Programm haben. "
        Me.lblHILFE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOT
        '
        Me.lblHOT.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHOT.Location = New System.Drawing.Point(94, 95)
        Me.lblHOT.Name = "lblHOT"
        Me.lblHOT.Size = New System.Drawing.Size(417, 70)
        Me.lblHOT.TabIndex = 1
        Me.lblHOT.Text = "Die Nummer der Telefon-Hotline lautet: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234 56 789 00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblHOT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl01
        '
        Me.lbl01.BackColor = System.Drawing.Color.White
        Me.lbl01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.lbl01.Location = New System.Drawing.Point(94, 193)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(417, 69)
        Me.lbl01.TabIndex = 4
        Me.lbl01.Text = "Label1"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLIZ
        '
        Me.txtLIZ.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLIZ.Location = New System.Drawing.Point(94, 265)
        Me.txtLIZ.Name = "txtLIZ"
        Me.txtLIZ.Size = New System.Drawing.Size(418, 23)
        Me.txtLIZ.TabIndex = 5
        Me.txtLIZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butENDE
        '
        Me.butENDE.BackColor = System.Drawing.Color.Transparent
        Me.butENDE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butENDE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butENDE.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butENDE.Image = My.Resources.Resources.schliessen_100px
        Me.butENDE.Location = New System.Drawing.Point(468, 320)
        Me.butENDE.Name = "butENDE"
        Me.butENDE.Size = New System.Drawing.Size(126, 178)
        Me.butENDE.TabIndex = 3
        Me.butENDE.Text = "SCHLIESSEN"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butENDE.UseVisualStyleBackColor = False
        '
        'butFERN
        '
        Me.butFERN.BackColor = System.Drawing.Color.Transparent
        Me.butFERN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFERN.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFERN.Image = My.Resources.Resources.Fernwartung_100px
        Me.butFERN.Location = New System.Drawing.Point(322, 320)
        Me.butFERN.Name = "butFERN"
        Me.butFERN.Size = New System.Drawing.Size(126, 178)
        Me.butFERN.TabIndex = 6
        Me.butFERN.Text = "FERNWARTUNG STARTEN"
        Me.butFERN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butFERN.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.E_Mail_100px
        Me.Button1.Location = New System.Drawing.Point(176, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(126, 178)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "EMAIL SENDEN"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblREV
        '
        Me.lblREV.Location = New System.Drawing.Point(475, 14)
        Me.lblREV.Name = "lblREV"
        Me.lblREV.Size = New System.Drawing.Size(144, 15)
        Me.lblREV.TabIndex = 8
        Me.lblREV.Text = "Label1"
        Me.lblREV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butHANDBUCH
        '
        Me.butHANDBUCH.BackColor = System.Drawing.Color.Transparent
        Me.butHANDBUCH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHANDBUCH.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHANDBUCH.Image = My.Resources.Resources.HANDBUCH
        Me.butHANDBUCH.Location = New System.Drawing.Point(29, 321)
        Me.butHANDBUCH.Name = "butHANDBUCH"
        Me.butHANDBUCH.Size = New System.Drawing.Size(126, 178)
        Me.butHANDBUCH.TabIndex = 9
        Me.butHANDBUCH.Text = "HANDBUCH ÖFFNEN"
        Me.butHANDBUCH.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butHANDBUCH.UseVisualStyleBackColor = False
        '
        'lblBASEPATH
        '
        Me.lblBASEPATH.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBASEPATH.Location = New System.Drawing.Point(31, 297)
        Me.lblBASEPATH.Name = "lblBASEPATH"
        Me.lblBASEPATH.Size = New System.Drawing.Size(563, 20)
        Me.lblBASEPATH.TabIndex = 10
        Me.lblBASEPATH.Text = "... Pfadname Datenbank"
        Me.lblBASEPATH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm90100_Hilfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(628, 510)
        Me.Controls.Add(Me.lblBASEPATH)
        Me.Controls.Add(Me.butHANDBUCH)
        Me.Controls.Add(Me.lblREV)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butFERN)
        Me.Controls.Add(Me.txtLIZ)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.butENDE)
        Me.Controls.Add(Me.lblHOT)
        Me.Controls.Add(Me.lblHILFE)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm90100_Hilfe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Hilfe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHILFE As System.Windows.Forms.Label
    Friend WithEvents lblHOT As System.Windows.Forms.Label
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents txtLIZ As System.Windows.Forms.TextBox
    Friend WithEvents butFERN As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblREV As System.Windows.Forms.Label
    Friend WithEvents butHANDBUCH As System.Windows.Forms.Button
    Friend WithEvents lblBASEPATH As System.Windows.Forms.Label
End Class
