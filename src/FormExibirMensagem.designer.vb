<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormExibirMensagem
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.RtbMensagem = New System.Windows.Forms.RichTextBox()
        Me.btnFuncao = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RtbMensagem
        '
        Me.RtbMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtbMensagem.Location = New System.Drawing.Point(12, 12)
        Me.RtbMensagem.Name = "RtbMensagem"
        Me.RtbMensagem.Size = New System.Drawing.Size(509, 200)
        Me.RtbMensagem.TabIndex = 0
        Me.RtbMensagem.Text = ""
        '
        'btnFuncao
        '
        Me.btnFuncao.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFuncao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFuncao.ForeColor = System.Drawing.Color.Black
        Me.btnFuncao.Location = New System.Drawing.Point(378, 218)
        Me.btnFuncao.Name = "btnFuncao"
        Me.btnFuncao.Size = New System.Drawing.Size(127, 25)
        Me.btnFuncao.TabIndex = 12
        Me.btnFuncao.Text = "Função"
        Me.btnFuncao.UseVisualStyleBackColor = False
        Me.btnFuncao.Visible = False
        '
        'FormExibirMensagem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 246)
        Me.Controls.Add(Me.btnFuncao)
        Me.Controls.Add(Me.RtbMensagem)
        Me.Name = "FormExibirMensagem"
        Me.Text = "Mensagem "
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RtbMensagem As RichTextBox
    Friend WithEvents btnFuncao As Button
End Class
