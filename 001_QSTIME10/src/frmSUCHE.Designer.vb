<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSUCHE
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSUCHE))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHINW2 = New System.Windows.Forms.Label()
        Me.txtSUCH = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.lblTYP = New System.Windows.Forms.Label()
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.lblHINW2)
        Me.Panel1.Controls.Add(Me.txtSUCH)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 30)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1175, 76)
        Me.Panel1.TabIndex = 56
        '
        'lblHINW2
        '
        Me.lblHINW2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHINW2.ForeColor = System.Drawing.Color.White
        Me.lblHINW2.Location = New System.Drawing.Point(561, 23)
        Me.lblHINW2.Name = "lblHINW2"
        Me.lblHINW2.Size = New System.Drawing.Size(464, 35)
        Me.lblHINW2.TabIndex = 26
        Me.lblHINW2.Text = "Der Suchvorgang startet automatisch, sobald mindestens 4 Stellen eingegeben wurde" & _
    "n." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei kleineren Suchbegriffen bitte [Enter] drücken. Been" & _
    "den = Esc."
        '
        'txtSUCH
        '
        Me.txtSUCH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSUCH.Location = New System.Drawing.Point(324, 31)
        Me.txtSUCH.Name = "txtSUCH"
        Me.txtSUCH.Size = New System.Drawing.Size(222, 20)
        Me.txtSUCH.TabIndex = 25
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.QSTIME10.My.Resources.Resources.Suche_50px
        Me.PictureBox1.Location = New System.Drawing.Point(33, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 72)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(95, 28)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Size = New System.Drawing.Size(196, 22)
        Me.LBLH00.TabIndex = 21
        Me.LBLH00.Text = "SUCHVORGANG STARTEN"
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = Global.QSTIME10.My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(1059, 23)
        Me.BUTH01.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(109, 35)
        Me.BUTH01.TabIndex = 24
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'lblTYP
        '
        Me.lblTYP.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTYP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTYP.Location = New System.Drawing.Point(18, 115)
        Me.lblTYP.Name = "lblTYP"
        Me.lblTYP.Size = New System.Drawing.Size(1139, 24)
        Me.lblTYP.TabIndex = 58
        Me.lblTYP.Text = "..."
        Me.lblTYP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgv01.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv01.Location = New System.Drawing.Point(12, 143)
        Me.dgv01.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        Me.dgv01.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv01.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv01.Size = New System.Drawing.Size(1145, 422)
        Me.dgv01.TabIndex = 59
        Me.dgv01.TabStop = False
        '
        'frmSUCHE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1175, 578)
        Me.Controls.Add(Me.dgv01)
        Me.Controls.Add(Me.lblTYP)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSUCHE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORDEVIK Time - Suche"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBLH00 As System.Windows.Forms.Label
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents lblHINW2 As System.Windows.Forms.Label
    Friend WithEvents txtSUCH As System.Windows.Forms.TextBox
    Friend WithEvents lblTYP As System.Windows.Forms.Label
    Friend WithEvents dgv01 As System.Windows.Forms.DataGridView
End Class
