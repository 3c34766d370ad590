<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm20172_PersonalFarbe
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20172_PersonalFarbe))
        Me.dgv01 = New System.Windows.Forms.DataGridView()
        Me.BUTH01 = New System.Windows.Forms.Button()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv01
        '
        Me.dgv01.AllowUserToAddRows = False
        Me.dgv01.AllowUserToDeleteRows = False
        Me.dgv01.AllowUserToOrderColumns = True
        Me.dgv01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv01.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv01.Location = New System.Drawing.Point(24, 67)
        Me.dgv01.Name = "dgv01"
        Me.dgv01.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv01.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv01.Size = New System.Drawing.Size(667, 352)
        Me.dgv01.TabIndex = 0
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUTH01.ForeColor = System.Drawing.Color.DimGray
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(563, 24)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(128, 25)
        Me.BUTH01.TabIndex = 12
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'frm20172_PersonalFarbe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(723, 451)
        Me.Controls.Add(Me.BUTH01)
        Me.Controls.Add(Me.dgv01)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm20172_PersonalFarbe"
        Me.Text = "NORDEVIK Time - Personalfarben"
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv01 As DataGridView
    Friend WithEvents BUTH01 As Button
End Class
