<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstudantes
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEstudantes))
        Me.GridViewEstudantes = New System.Windows.Forms.DataGridView()
        Me.colEstudanteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEstudanteNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTelefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblContador = New System.Windows.Forms.Label()
        CType(Me.GridViewEstudantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridViewEstudantes
        '
        Me.GridViewEstudantes.AllowUserToAddRows = False
        Me.GridViewEstudantes.AllowUserToDeleteRows = False
        Me.GridViewEstudantes.AllowUserToResizeColumns = False
        Me.GridViewEstudantes.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GridViewEstudantes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridViewEstudantes.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridViewEstudantes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridViewEstudantes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridViewEstudantes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEstudanteID, Me.colEstudanteNome, Me.colTelefone})
        Me.GridViewEstudantes.EnableHeadersVisualStyles = False
        Me.GridViewEstudantes.Location = New System.Drawing.Point(8, 8)
        Me.GridViewEstudantes.Name = "GridViewEstudantes"
        Me.GridViewEstudantes.RowHeadersWidth = 8
        Me.GridViewEstudantes.Size = New System.Drawing.Size(408, 309)
        Me.GridViewEstudantes.TabIndex = 0
        '
        'colEstudanteID
        '
        Me.colEstudanteID.HeaderText = "EstudanteID"
        Me.colEstudanteID.MaxInputLength = 5
        Me.colEstudanteID.Name = "colEstudanteID"
        Me.colEstudanteID.Visible = False
        Me.colEstudanteID.Width = 5
        '
        'colEstudanteNome
        '
        Me.colEstudanteNome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEstudanteNome.HeaderText = "Nome"
        Me.colEstudanteNome.MaxInputLength = 100
        Me.colEstudanteNome.Name = "colEstudanteNome"
        '
        'colTelefone
        '
        Me.colTelefone.HeaderText = "Telefone"
        Me.colTelefone.MaxInputLength = 10
        Me.colTelefone.Name = "colTelefone"
        Me.colTelefone.Width = 90
        '
        'LblContador
        '
        Me.LblContador.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblContador.Location = New System.Drawing.Point(8, 320)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(408, 30)
        Me.LblContador.TabIndex = 1
        Me.LblContador.Text = "Registro(s) Encontrado(s).  00"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmEstudantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(423, 351)
        Me.Controls.Add(Me.LblContador)
        Me.Controls.Add(Me.GridViewEstudantes)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEstudantes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relação de Estudantes"
        CType(Me.GridViewEstudantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridViewEstudantes As System.Windows.Forms.DataGridView
    Friend WithEvents LblContador As System.Windows.Forms.Label
    Friend WithEvents colEstudanteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEstudanteNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTelefone As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
