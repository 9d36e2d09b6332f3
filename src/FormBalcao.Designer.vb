<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBalcao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblMatricula = New System.Windows.Forms.Label()
        Me.CmbMatricula = New System.Windows.Forms.ComboBox()
        Me.LblPessoas = New System.Windows.Forms.Label()
        Me.DgvPessoas = New System.Windows.Forms.DataGridView()
        Me.LblAtendimentos = New System.Windows.Forms.Label()
        Me.DgvAtendimentos = New System.Windows.Forms.DataGridView()
        Me.LblAutorizacoes = New System.Windows.Forms.Label()
        Me.DgvAutorizacoes = New System.Windows.Forms.DataGridView()
        CType(Me.DgvPessoas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAtendimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAutorizacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblMatricula
        '
        Me.LblMatricula.AutoSize = True
        Me.LblMatricula.Location = New System.Drawing.Point(12, 15)
        Me.LblMatricula.Name = "LblMatricula"
        Me.LblMatricula.Size = New System.Drawing.Size(55, 13)
        Me.LblMatricula.TabIndex = 0
        Me.LblMatricula.Text = "Matrícula:"
        '
        'CmbMatricula
        '
        Me.CmbMatricula.FormattingEnabled = True
        Me.CmbMatricula.Location = New System.Drawing.Point(75, 12)
        Me.CmbMatricula.Name = "CmbMatricula"
        Me.CmbMatricula.Size = New System.Drawing.Size(150, 21)
        Me.CmbMatricula.TabIndex = 1
        '
        'LblPessoas
        '
        Me.LblPessoas.AutoSize = True
        Me.LblPessoas.Location = New System.Drawing.Point(12, 45)
        Me.LblPessoas.Name = "LblPessoas"
        Me.LblPessoas.Size = New System.Drawing.Size(134, 13)
        Me.LblPessoas.TabIndex = 2
        Me.LblPessoas.Text = "Titular e dependentes"
        '
        'DgvPessoas
        '
        Me.DgvPessoas.AllowUserToAddRows = False
        Me.DgvPessoas.AllowUserToDeleteRows = False
        Me.DgvPessoas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvPessoas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvPessoas.Location = New System.Drawing.Point(12, 61)
        Me.DgvPessoas.Name = "DgvPessoas"
        Me.DgvPessoas.ReadOnly = True
        Me.DgvPessoas.Size = New System.Drawing.Size(828, 130)
        Me.DgvPessoas.TabIndex = 3
        '
        'LblAtendimentos
        '
        Me.LblAtendimentos.AutoSize = True
        Me.LblAtendimentos.Location = New System.Drawing.Point(12, 200)
        Me.LblAtendimentos.Name = "LblAtendimentos"
        Me.LblAtendimentos.Size = New System.Drawing.Size(104, 13)
        Me.LblAtendimentos.TabIndex = 4
        Me.LblAtendimentos.Text = "Últimos atendimentos"
        '
        'DgvAtendimentos
        '
        Me.DgvAtendimentos.AllowUserToAddRows = False
        Me.DgvAtendimentos.AllowUserToDeleteRows = False
        Me.DgvAtendimentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvAtendimentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvAtendimentos.Location = New System.Drawing.Point(12, 216)
        Me.DgvAtendimentos.Name = "DgvAtendimentos"
        Me.DgvAtendimentos.ReadOnly = True
        Me.DgvAtendimentos.Size = New System.Drawing.Size(828, 180)
        Me.DgvAtendimentos.TabIndex = 5
        '
        'LblAutorizacoes
        '
        Me.LblAutorizacoes.AutoSize = True
        Me.LblAutorizacoes.Location = New System.Drawing.Point(12, 405)
        Me.LblAutorizacoes.Name = "LblAutorizacoes"
        Me.LblAutorizacoes.Size = New System.Drawing.Size(117, 13)
        Me.LblAutorizacoes.TabIndex = 6
        Me.LblAutorizacoes.Text = "Autorizações em aberto"
        '
        'DgvAutorizacoes
        '
        Me.DgvAutorizacoes.AllowUserToAddRows = False
        Me.DgvAutorizacoes.AllowUserToDeleteRows = False
        Me.DgvAutorizacoes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvAutorizacoes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvAutorizacoes.Location = New System.Drawing.Point(12, 421)
        Me.DgvAutorizacoes.Name = "DgvAutorizacoes"
        Me.DgvAutorizacoes.ReadOnly = True
        Me.DgvAutorizacoes.Size = New System.Drawing.Size(828, 120)
        Me.DgvAutorizacoes.TabIndex = 7
        '
        'FormBalcao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 553)
        Me.Controls.Add(Me.DgvAutorizacoes)
        Me.Controls.Add(Me.LblAutorizacoes)
        Me.Controls.Add(Me.DgvAtendimentos)
        Me.Controls.Add(Me.LblAtendimentos)
        Me.Controls.Add(Me.DgvPessoas)
        Me.Controls.Add(Me.LblPessoas)
        Me.Controls.Add(Me.CmbMatricula)
        Me.Controls.Add(Me.LblMatricula)
        Me.Name = "FormBalcao"
        Me.Text = "Balcão de Atendimento"
        CType(Me.DgvPessoas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAtendimentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAutorizacoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblMatricula As System.Windows.Forms.Label
    Friend WithEvents CmbMatricula As System.Windows.Forms.ComboBox
    Friend WithEvents LblPessoas As System.Windows.Forms.Label
    Friend WithEvents DgvPessoas As System.Windows.Forms.DataGridView
    Friend WithEvents LblAtendimentos As System.Windows.Forms.Label
    Friend WithEvents DgvAtendimentos As System.Windows.Forms.DataGridView
    Friend WithEvents LblAutorizacoes As System.Windows.Forms.Label
    Friend WithEvents DgvAutorizacoes As System.Windows.Forms.DataGridView
End Class
