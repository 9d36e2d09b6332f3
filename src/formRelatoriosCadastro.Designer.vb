<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formRelatoriosCadastro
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
        Me.DgvRelatorio = New System.Windows.Forms.DataGridView()
        CType(Me.DgvRelatorio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvRelatorio
        '
        Me.DgvRelatorio.AllowUserToAddRows = False
        Me.DgvRelatorio.AllowUserToDeleteRows = False
        Me.DgvRelatorio.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvRelatorio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvRelatorio.Location = New System.Drawing.Point(0, 0)
        Me.DgvRelatorio.Name = "DgvRelatorio"
        Me.DgvRelatorio.ReadOnly = True
        Me.DgvRelatorio.Size = New System.Drawing.Size(784, 461)
        Me.DgvRelatorio.TabIndex = 0
        '
        'formRelatoriosCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.DgvRelatorio)
        Me.Name = "formRelatoriosCadastro"
        Me.Text = "Atendimentos do Contribuinte"
        CType(Me.DgvRelatorio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvRelatorio As System.Windows.Forms.DataGridView
End Class
