<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVisualizadorDocumentos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVisualizadorDocumentos))
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnRotacionar = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.BtnBrowser = New System.Windows.Forms.Button()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnImprimir.TabIndex = 87
        '
        'btnRotacionar
        '
        Me.btnRotacionar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotacionar.Image = CType(resources.GetObject("btnRotacionar.Image"), System.Drawing.Image)
        Me.btnRotacionar.Location = New System.Drawing.Point(48, 11)
        Me.btnRotacionar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRotacionar.Name = "btnRotacionar"
        Me.btnRotacionar.Size = New System.Drawing.Size(39, 38)
        Me.btnRotacionar.TabIndex = 88
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'BtnBrowser
        '
        Me.BtnBrowser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowser.Image = CType(resources.GetObject("BtnBrowser.Image"), System.Drawing.Image)
        Me.BtnBrowser.Location = New System.Drawing.Point(84, 11)
        Me.BtnBrowser.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnBrowser.Name = "BtnBrowser"
        Me.BtnBrowser.Size = New System.Drawing.Size(39, 38)
        Me.BtnBrowser.TabIndex = 89
        '
        'picImagem
        '
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagem.Location = New System.Drawing.Point(12, 11)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(704, 584)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagem.TabIndex = 0
        Me.picImagem.TabStop = False
        '
        'FormVisualizadorDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(728, 606)
        Me.Controls.Add(Me.BtnBrowser)
        Me.Controls.Add(Me.btnRotacionar)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.picImagem)
        Me.Name = "FormVisualizadorDocumentos"
        Me.Text = "Visualizador de Documentos"
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnRotacionar As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents BtnBrowser As System.Windows.Forms.Button
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
End Class
