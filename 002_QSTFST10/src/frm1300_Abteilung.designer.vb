<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1300_Abteilung
    Inherits System.Windows.Forms.Form

    'Form Overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1300_Abteilung))
        Me.txtABNR = New System.Windows.Forms.TextBox()
        Me.lblFTPADR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.txtABBEZ = New System.Windows.Forms.TextBox()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.butWEITER = New System.Windows.Forms.Button()
        Me.butENDE = New System.Windows.Forms.Button()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtABNR
        '
        Me.txtABNR.Location = New System.Drawing.Point(276, 231)
        Me.txtABNR.Name = "txtABNR"
        Me.txtABNR.Size = New System.Drawing.Size(77, 21)
        Me.txtABNR.TabIndex = 1
        '
        'lblFTPADR
        '
        Me.lblFTPADR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFTPADR.Location = New System.Drawing.Point(50, 230)
        Me.lblFTPADR.Name = "lblFTPADR"
        Me.lblFTPADR.Size = New System.Drawing.Size(220, 20)
        Me.lblFTPADR.TabIndex = 51
        Me.lblFTPADR.Text = "Abteilungsnummer + -Bezeichnung:"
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
        Me.Label1.TabIndex = 50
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
        Me.lbl02.TabIndex = 49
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
        Me.lbl01.TabIndex = 48
        Me.lbl01.Text = "Abteilungen erfassen"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 1
        Me.LineShape3.X2 = 1
        Me.LineShape3.Y1 = 31
        Me.LineShape3.Y2 = 479
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 1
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
        Me.LineShape1.Y1 = 31
        Me.LineShape1.Y2 = 479
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.LineShape3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(700, 480)
        Me.ShapeContainer1.TabIndex = 55
        Me.ShapeContainer1.TabStop = False
        '
        'txtABBEZ
        '
        Me.txtABBEZ.AcceptsReturn = True
        Me.txtABBEZ.Location = New System.Drawing.Point(359, 231)
        Me.txtABBEZ.Name = "txtABBEZ"
        Me.txtABBEZ.Size = New System.Drawing.Size(291, 21)
        Me.txtABBEZ.TabIndex = 2
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.AllowUserToOrderColumns = True
        Me.dgv01.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv01.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv01.Location = New System.Drawing.Point(50, 269)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv01.Size = New System.Drawing.Size(600, 84)
        Me.dgv01.TabIndex = 56
        Me.dgv01.TabStop = False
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
        Me.butWEITER.TabIndex = 46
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
        Me.butENDE.TabIndex = 47
        Me.butENDE.Text = "zurück"
        Me.butENDE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butENDE.UseVisualStyleBackColor = True
        '
        'frm1300_Abteilung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.txtABBEZ)
        Me.Controls.Add(Me.txtABNR)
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
        Me.Name = "frm1300_Abteilung"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUISY Time - Abteilungen"
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtABNR As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPADR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butWEITER As System.Windows.Forms.Button
    Friend WithEvents butENDE As System.Windows.Forms.Button
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents txtABBEZ As System.Windows.Forms.TextBox
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
End Class
