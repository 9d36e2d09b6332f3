<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formExibeDocumento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formExibeDocumento))
        Me.picDocumento = New System.Windows.Forms.PictureBox()
        Me.btnRotacionar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.picDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picDocumento
        '
        Me.picDocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDocumento.Location = New System.Drawing.Point(12, 12)
        Me.picDocumento.Name = "picDocumento"
        Me.picDocumento.Size = New System.Drawing.Size(704, 667)
        Me.picDocumento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDocumento.TabIndex = 288
        Me.picDocumento.TabStop = False
        '
        'btnRotacionar
        '
        Me.btnRotacionar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotacionar.Image = CType(resources.GetObject("btnRotacionar.Image"), System.Drawing.Image)
        Me.btnRotacionar.Location = New System.Drawing.Point(48, 11)
        Me.btnRotacionar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRotacionar.Name = "btnRotacionar"
        Me.btnRotacionar.Size = New System.Drawing.Size(39, 38)
        Me.btnRotacionar.TabIndex = 290
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.Location = New System.Drawing.Point(12, 11)
        Me.btnImprimir.Margin = New System.Windows.Forms.Padding(2)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(38, 38)
        Me.btnImprimir.TabIndex = 289
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'formExibeDocumento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 693)
        Me.Controls.Add(Me.btnRotacionar)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.picDocumento)
        Me.Name = "formExibeDocumento"
        Me.Text = "Exibe Documento"
        CType(Me.picDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents picDocumento As PictureBox
    Friend WithEvents btnRotacionar As Button
    Friend WithEvents btnImprimir As Button
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
End Class
