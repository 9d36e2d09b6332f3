<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatoriosCredenciados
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
        Me.LblPeriodo = New System.Windows.Forms.Label()
        Me.DtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.DtpFim = New System.Windows.Forms.DateTimePicker()
        Me.BtnGerar = New System.Windows.Forms.Button()
        Me.DgvRelatorio = New System.Windows.Forms.DataGridView()
        CType(Me.DgvRelatorio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblPeriodo
        '
        Me.LblPeriodo.AutoSize = True
        Me.LblPeriodo.Location = New System.Drawing.Point(12, 15)
        Me.LblPeriodo.Name = "LblPeriodo"
        Me.LblPeriodo.Size = New System.Drawing.Size(48, 13)
        Me.LblPeriodo.TabIndex = 0
        Me.LblPeriodo.Text = "Período:"
        '
        'DtpInicio
        '
        Me.DtpInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpInicio.Location = New System.Drawing.Point(66, 12)
        Me.DtpInicio.Name = "DtpInicio"
        Me.DtpInicio.Size = New System.Drawing.Size(100, 20)
        Me.DtpInicio.TabIndex = 1
        '
        'DtpFim
        '
        Me.DtpFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFim.Location = New System.Drawing.Point(172, 12)
        Me.DtpFim.Name = "DtpFim"
        Me.DtpFim.Size = New System.Drawing.Size(100, 20)
        Me.DtpFim.TabIndex = 2
        '
        'BtnGerar
        '
        Me.BtnGerar.Location = New System.Drawing.Point(278, 10)
        Me.BtnGerar.Name = "BtnGerar"
        Me.BtnGerar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGerar.TabIndex = 3
        Me.BtnGerar.Text = "Gerar"
        Me.BtnGerar.UseVisualStyleBackColor = True
        '
        'DgvRelatorio
        '
        Me.DgvRelatorio.AllowUserToAddRows = False
        Me.DgvRelatorio.AllowUserToDeleteRows = False
        Me.DgvRelatorio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvRelatorio.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvRelatorio.Location = New System.Drawing.Point(12, 42)
        Me.DgvRelatorio.Name = "DgvRelatorio"
        Me.DgvRelatorio.ReadOnly = True
        Me.DgvRelatorio.Size = New System.Drawing.Size(760, 407)
        Me.DgvRelatorio.TabIndex = 4
        '
        'frmRelatoriosCredenciados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.DgvRelatorio)
        Me.Controls.Add(Me.BtnGerar)
        Me.Controls.Add(Me.DtpFim)
        Me.Controls.Add(Me.DtpInicio)
        Me.Controls.Add(Me.LblPeriodo)
        Me.Name = "frmRelatoriosCredenciados"
        Me.Text = "Relatórios"
        CType(Me.DgvRelatorio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblPeriodo As System.Windows.Forms.Label
    Friend WithEvents DtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnGerar As System.Windows.Forms.Button
    Friend WithEvents DgvRelatorio As System.Windows.Forms.DataGridView
End Class
