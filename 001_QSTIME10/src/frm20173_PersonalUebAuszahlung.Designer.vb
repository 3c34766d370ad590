<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20173_PersonalUebAuszahlung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20173_PersonalUebAuszahlung))
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.lblHEAD = New System.Windows.Forms.Label()
        Me.lblNAME = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.txt01 = New System.Windows.Forms.TextBox()
        Me.txt02 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt03 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt04 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt05 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt06 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt11 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt10 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt09 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt08 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt07 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMOAB = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.DimGray
        Me.BUTH01.Image = Global.QSTIME10.My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(598, 14)
        Me.BUTH01.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(171, 38)
        Me.BUTH01.TabIndex = 13
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblHEAD
        '
        Me.lblHEAD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHEAD.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEAD.ForeColor = System.Drawing.Color.Blue
        Me.lblHEAD.Location = New System.Drawing.Point(30, 110)
        Me.lblHEAD.Margin = New System.Windows.Forms.Padding(0)
        Me.lblHEAD.Name = "lblHEAD"
        Me.lblHEAD.Size = New System.Drawing.Size(739, 71)
        Me.lblHEAD.TabIndex = 567
        Me.lblHEAD.Text = "Tragen Sie hier die Anzahl der Überstunden ein, die Sie ausbezahlt haben.  Die Spe" & _
    "icherung der Daten erfolgt automatisch beim Schließen des Formulars."
        Me.lblHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME
        '
        Me.lblNAME.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNAME.ForeColor = System.Drawing.Color.Gray
        Me.lblNAME.Location = New System.Drawing.Point(30, 60)
        Me.lblNAME.Name = "lblNAME"
        Me.lblNAME.Size = New System.Drawing.Size(739, 33)
        Me.lblNAME.TabIndex = 568
        Me.lblNAME.Text = "..."
        Me.lblNAME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl01
        '
        Me.lbl01.BackColor = System.Drawing.Color.Silver
        Me.lbl01.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.Location = New System.Drawing.Point(210, 243)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(58, 24)
        Me.lbl01.TabIndex = 569
        Me.lbl01.Text = "JAN"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt01
        '
        Me.txt01.Location = New System.Drawing.Point(210, 270)
        Me.txt01.Name = "txt01"
        Me.txt01.Size = New System.Drawing.Size(58, 25)
        Me.txt01.TabIndex = 570
        Me.txt01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt02
        '
        Me.txt02.Location = New System.Drawing.Point(274, 270)
        Me.txt02.Name = "txt02"
        Me.txt02.Size = New System.Drawing.Size(58, 25)
        Me.txt02.TabIndex = 572
        Me.txt02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(274, 243)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 24)
        Me.Label1.TabIndex = 571
        Me.Label1.Text = "FEB"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt03
        '
        Me.txt03.Location = New System.Drawing.Point(338, 270)
        Me.txt03.Name = "txt03"
        Me.txt03.Size = New System.Drawing.Size(58, 25)
        Me.txt03.TabIndex = 574
        Me.txt03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(338, 243)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 24)
        Me.Label2.TabIndex = 573
        Me.Label2.Text = "MÄR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt04
        '
        Me.txt04.Location = New System.Drawing.Point(402, 270)
        Me.txt04.Name = "txt04"
        Me.txt04.Size = New System.Drawing.Size(58, 25)
        Me.txt04.TabIndex = 576
        Me.txt04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(402, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 24)
        Me.Label3.TabIndex = 575
        Me.Label3.Text = "APR"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt05
        '
        Me.txt05.Location = New System.Drawing.Point(466, 270)
        Me.txt05.Name = "txt05"
        Me.txt05.Size = New System.Drawing.Size(58, 25)
        Me.txt05.TabIndex = 578
        Me.txt05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(466, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 24)
        Me.Label4.TabIndex = 577
        Me.Label4.Text = "MAI"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt06
        '
        Me.txt06.Location = New System.Drawing.Point(530, 270)
        Me.txt06.Name = "txt06"
        Me.txt06.Size = New System.Drawing.Size(58, 25)
        Me.txt06.TabIndex = 580
        Me.txt06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(530, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 24)
        Me.Label5.TabIndex = 579
        Me.Label5.Text = "JUN"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt12
        '
        Me.txt12.Location = New System.Drawing.Point(530, 334)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(58, 25)
        Me.txt12.TabIndex = 592
        Me.txt12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(530, 307)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 24)
        Me.Label6.TabIndex = 591
        Me.Label6.Text = "DEZ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt11
        '
        Me.txt11.Location = New System.Drawing.Point(466, 334)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(58, 25)
        Me.txt11.TabIndex = 590
        Me.txt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(466, 307)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 24)
        Me.Label7.TabIndex = 589
        Me.Label7.Text = "NOV"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt10
        '
        Me.txt10.Location = New System.Drawing.Point(402, 334)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(58, 25)
        Me.txt10.TabIndex = 588
        Me.txt10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(402, 307)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 24)
        Me.Label8.TabIndex = 587
        Me.Label8.Text = "OKT"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt09
        '
        Me.txt09.Location = New System.Drawing.Point(338, 334)
        Me.txt09.Name = "txt09"
        Me.txt09.Size = New System.Drawing.Size(58, 25)
        Me.txt09.TabIndex = 586
        Me.txt09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(338, 307)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 24)
        Me.Label9.TabIndex = 585
        Me.Label9.Text = "SEP"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt08
        '
        Me.txt08.Location = New System.Drawing.Point(274, 334)
        Me.txt08.Name = "txt08"
        Me.txt08.Size = New System.Drawing.Size(58, 25)
        Me.txt08.TabIndex = 584
        Me.txt08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(274, 307)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 24)
        Me.Label10.TabIndex = 583
        Me.Label10.Text = "AUG"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt07
        '
        Me.txt07.Location = New System.Drawing.Point(210, 334)
        Me.txt07.Name = "txt07"
        Me.txt07.Size = New System.Drawing.Size(58, 25)
        Me.txt07.TabIndex = 582
        Me.txt07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(210, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 24)
        Me.Label11.TabIndex = 581
        Me.Label11.Text = "JUL"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMOAB
        '
        Me.lblMOAB.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOAB.ForeColor = System.Drawing.Color.Red
        Me.lblMOAB.Location = New System.Drawing.Point(209, 203)
        Me.lblMOAB.Name = "lblMOAB"
        Me.lblMOAB.Size = New System.Drawing.Size(378, 21)
        Me.lblMOAB.TabIndex = 593
        Me.lblMOAB.Text = "..."
        Me.lblMOAB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm20173_PersonalUebAuszahlung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(790, 462)
        Me.Controls.Add(Me.lblMOAB)
        Me.Controls.Add(Me.txt12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt09)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt08)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt07)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt06)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt05)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt04)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt03)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt02)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt01)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.lblNAME)
        Me.Controls.Add(Me.lblHEAD)
        Me.Controls.Add(Me.BUTH01)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm20173_PersonalUebAuszahlung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY TIME - Dokumentation Auszahlung Überstunden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents lblHEAD As System.Windows.Forms.Label
    Friend WithEvents lblNAME As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents txt01 As System.Windows.Forms.TextBox
    Friend WithEvents txt02 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt03 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt04 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt05 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt06 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt10 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt09 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt08 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt07 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMOAB As System.Windows.Forms.Label
End Class
