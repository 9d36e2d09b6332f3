<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUploadDocumentos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUploadDocumentos))
        Me.btnPesquisarFoto = New System.Windows.Forms.Button()
        Me.btnFoto = New System.Windows.Forms.Button()
        Me.LblCapacidade = New System.Windows.Forms.Label()
        Me.LblDependentes = New System.Windows.Forms.Label()
        Me.LblRegContaBancaria = New System.Windows.Forms.Label()
        Me.LblRegTJT = New System.Windows.Forms.Label()
        Me.LblAlvaraSanitario = New System.Windows.Forms.Label()
        Me.LblAlvaraLocalizacao = New System.Windows.Forms.Label()
        Me.LblRegFederal = New System.Windows.Forms.Label()
        Me.LblRegEstadual = New System.Windows.Forms.Label()
        Me.LblRegMunicipal = New System.Windows.Forms.Label()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.LblCRM = New System.Windows.Forms.Label()
        Me.LblCPF = New System.Windows.Forms.Label()
        Me.LblRG = New System.Windows.Forms.Label()
        Me.LblFoto = New System.Windows.Forms.Label()
        Me.BtnPesquisarRG = New System.Windows.Forms.Button()
        Me.BtnRG = New System.Windows.Forms.Button()
        Me.BtnPesquisarCPF = New System.Windows.Forms.Button()
        Me.BtnCPF = New System.Windows.Forms.Button()
        Me.BtnPesquisarCRM = New System.Windows.Forms.Button()
        Me.BtnCRM = New System.Windows.Forms.Button()
        Me.BtnPesquisarTitulo = New System.Windows.Forms.Button()
        Me.BtnTitulo = New System.Windows.Forms.Button()
        Me.BtnPesquisarRegMun = New System.Windows.Forms.Button()
        Me.BtnRegMun = New System.Windows.Forms.Button()
        Me.BtnPesquisarRegEst = New System.Windows.Forms.Button()
        Me.BtnRegEst = New System.Windows.Forms.Button()
        Me.BtnPesquisarRegFed = New System.Windows.Forms.Button()
        Me.BtnRegFed = New System.Windows.Forms.Button()
        Me.BtnPesquisarAlvLoc = New System.Windows.Forms.Button()
        Me.BtnAlvLoc = New System.Windows.Forms.Button()
        Me.BtnPesquisarAlvSan = New System.Windows.Forms.Button()
        Me.BtnAlvSan = New System.Windows.Forms.Button()
        Me.BtnPesquisarRegTJT = New System.Windows.Forms.Button()
        Me.BtnRegTJT = New System.Windows.Forms.Button()
        Me.BtnPesquisarRegBan = New System.Windows.Forms.Button()
        Me.BtnRegCon = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.MskDependentes = New System.Windows.Forms.MaskedTextBox()
        Me.MskCapacidade = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MskValidade = New System.Windows.Forms.MaskedTextBox()
        Me.MskAuditoria = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MskVencimento = New System.Windows.Forms.MaskedTextBox()
        Me.rtbApoio = New System.Windows.Forms.RichTextBox()
        Me.BtnApagarFoto = New System.Windows.Forms.Button()
        Me.BtnApagarRG = New System.Windows.Forms.Button()
        Me.BtnApagarCPF = New System.Windows.Forms.Button()
        Me.BtnApagarCRM = New System.Windows.Forms.Button()
        Me.BtnApagarTitulo = New System.Windows.Forms.Button()
        Me.BtnApagarRegMun = New System.Windows.Forms.Button()
        Me.BtnApagarRegEst = New System.Windows.Forms.Button()
        Me.BtnApagarRegFed = New System.Windows.Forms.Button()
        Me.BtnApagarAlvLoc = New System.Windows.Forms.Button()
        Me.BtnApagarAlvSan = New System.Windows.Forms.Button()
        Me.BtnApagarRegTJT = New System.Windows.Forms.Button()
        Me.BtnApagarRegBan = New System.Windows.Forms.Button()
        Me.PanUpload = New System.Windows.Forms.Panel()
        Me.PicPessoa = New System.Windows.Forms.PictureBox()
        Me.MskEmail = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MskCelular = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanUpload.SuspendLayout()
        CType(Me.PicPessoa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPesquisarFoto
        '
        Me.btnPesquisarFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisarFoto.Image = CType(resources.GetObject("btnPesquisarFoto.Image"), System.Drawing.Image)
        Me.btnPesquisarFoto.Location = New System.Drawing.Point(113, 27)
        Me.btnPesquisarFoto.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPesquisarFoto.Name = "btnPesquisarFoto"
        Me.btnPesquisarFoto.Size = New System.Drawing.Size(27, 25)
        Me.btnPesquisarFoto.TabIndex = 166
        Me.btnPesquisarFoto.UseVisualStyleBackColor = True
        '
        'btnFoto
        '
        Me.btnFoto.Enabled = False
        Me.btnFoto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFoto.Image = CType(resources.GetObject("btnFoto.Image"), System.Drawing.Image)
        Me.btnFoto.Location = New System.Drawing.Point(73, 17)
        Me.btnFoto.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFoto.Name = "btnFoto"
        Me.btnFoto.Size = New System.Drawing.Size(36, 38)
        Me.btnFoto.TabIndex = 165
        '
        'LblCapacidade
        '
        Me.LblCapacidade.AutoSize = True
        Me.LblCapacidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCapacidade.Location = New System.Drawing.Point(25, 232)
        Me.LblCapacidade.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblCapacidade.Name = "LblCapacidade"
        Me.LblCapacidade.Size = New System.Drawing.Size(215, 15)
        Me.LblCapacidade.TabIndex = 108
        Me.LblCapacidade.Text = "Capacidade Mensal de Atendimentos:"
        '
        'LblDependentes
        '
        Me.LblDependentes.AutoSize = True
        Me.LblDependentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDependentes.Location = New System.Drawing.Point(25, 205)
        Me.LblDependentes.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblDependentes.Name = "LblDependentes"
        Me.LblDependentes.Size = New System.Drawing.Size(183, 15)
        Me.LblDependentes.TabIndex = 107
        Me.LblDependentes.Text = "N.Dependentes Imposto Renda:"
        '
        'LblRegContaBancaria
        '
        Me.LblRegContaBancaria.AutoSize = True
        Me.LblRegContaBancaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegContaBancaria.Location = New System.Drawing.Point(419, 146)
        Me.LblRegContaBancaria.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRegContaBancaria.Name = "LblRegContaBancaria"
        Me.LblRegContaBancaria.Size = New System.Drawing.Size(172, 15)
        Me.LblRegContaBancaria.TabIndex = 106
        Me.LblRegContaBancaria.Text = "Regularidade Conta Bancária:"
        '
        'LblRegTJT
        '
        Me.LblRegTJT.AutoSize = True
        Me.LblRegTJT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegTJT.Location = New System.Drawing.Point(483, 107)
        Me.LblRegTJT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRegTJT.Name = "LblRegTJT"
        Me.LblRegTJT.Size = New System.Drawing.Size(108, 15)
        Me.LblRegTJT.TabIndex = 105
        Me.LblRegTJT.Text = "Regularidade TJT:"
        '
        'LblAlvaraSanitario
        '
        Me.LblAlvaraSanitario.AutoSize = True
        Me.LblAlvaraSanitario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAlvaraSanitario.Location = New System.Drawing.Point(496, 67)
        Me.LblAlvaraSanitario.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblAlvaraSanitario.Name = "LblAlvaraSanitario"
        Me.LblAlvaraSanitario.Size = New System.Drawing.Size(95, 15)
        Me.LblAlvaraSanitario.TabIndex = 104
        Me.LblAlvaraSanitario.Text = "Alvará Sanitário:"
        '
        'LblAlvaraLocalizacao
        '
        Me.LblAlvaraLocalizacao.AutoSize = True
        Me.LblAlvaraLocalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAlvaraLocalizacao.Location = New System.Drawing.Point(479, 28)
        Me.LblAlvaraLocalizacao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblAlvaraLocalizacao.Name = "LblAlvaraLocalizacao"
        Me.LblAlvaraLocalizacao.Size = New System.Drawing.Size(112, 15)
        Me.LblAlvaraLocalizacao.TabIndex = 103
        Me.LblAlvaraLocalizacao.Text = "Alvará Localização:"
        '
        'LblRegFederal
        '
        Me.LblRegFederal.AutoSize = True
        Me.LblRegFederal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegFederal.Location = New System.Drawing.Point(182, 153)
        Me.LblRegFederal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRegFederal.Name = "LblRegFederal"
        Me.LblRegFederal.Size = New System.Drawing.Size(127, 15)
        Me.LblRegFederal.TabIndex = 102
        Me.LblRegFederal.Text = "Regularidade Federal"
        '
        'LblRegEstadual
        '
        Me.LblRegEstadual.AutoSize = True
        Me.LblRegEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegEstadual.Location = New System.Drawing.Point(172, 113)
        Me.LblRegEstadual.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRegEstadual.Name = "LblRegEstadual"
        Me.LblRegEstadual.Size = New System.Drawing.Size(136, 15)
        Me.LblRegEstadual.TabIndex = 101
        Me.LblRegEstadual.Text = "Regularidade Estadual:"
        '
        'LblRegMunicipal
        '
        Me.LblRegMunicipal.AutoSize = True
        Me.LblRegMunicipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegMunicipal.Location = New System.Drawing.Point(181, 69)
        Me.LblRegMunicipal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRegMunicipal.Name = "LblRegMunicipal"
        Me.LblRegMunicipal.Size = New System.Drawing.Size(128, 15)
        Me.LblRegMunicipal.TabIndex = 100
        Me.LblRegMunicipal.Text = "Regularida Municipal:"
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.Location = New System.Drawing.Point(268, 27)
        Me.LblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(40, 15)
        Me.LblTitulo.TabIndex = 99
        Me.LblTitulo.Text = "Título:"
        '
        'LblCRM
        '
        Me.LblCRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCRM.Location = New System.Drawing.Point(2, 153)
        Me.LblCRM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblCRM.Name = "LblCRM"
        Me.LblCRM.Size = New System.Drawing.Size(67, 18)
        Me.LblCRM.TabIndex = 98
        Me.LblCRM.Text = "CRM:"
        Me.LblCRM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCPF
        '
        Me.LblCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCPF.Location = New System.Drawing.Point(5, 112)
        Me.LblCPF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblCPF.Name = "LblCPF"
        Me.LblCPF.Size = New System.Drawing.Size(63, 16)
        Me.LblCPF.TabIndex = 97
        Me.LblCPF.Text = "CPF:"
        Me.LblCPF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblRG
        '
        Me.LblRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRG.Location = New System.Drawing.Point(8, 74)
        Me.LblRG.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblRG.Name = "LblRG"
        Me.LblRG.Size = New System.Drawing.Size(60, 18)
        Me.LblRG.TabIndex = 96
        Me.LblRG.Text = "RG:"
        Me.LblRG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblFoto
        '
        Me.LblFoto.AutoSize = True
        Me.LblFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFoto.Location = New System.Drawing.Point(35, 27)
        Me.LblFoto.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblFoto.Name = "LblFoto"
        Me.LblFoto.Size = New System.Drawing.Size(34, 15)
        Me.LblFoto.TabIndex = 13
        Me.LblFoto.Text = "Foto:"
        '
        'BtnPesquisarRG
        '
        Me.BtnPesquisarRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRG.Image = CType(resources.GetObject("BtnPesquisarRG.Image"), System.Drawing.Image)
        Me.BtnPesquisarRG.Location = New System.Drawing.Point(113, 68)
        Me.BtnPesquisarRG.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRG.Name = "BtnPesquisarRG"
        Me.BtnPesquisarRG.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRG.TabIndex = 168
        Me.BtnPesquisarRG.UseVisualStyleBackColor = True
        '
        'BtnRG
        '
        Me.BtnRG.Enabled = False
        Me.BtnRG.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRG.Image = CType(resources.GetObject("BtnRG.Image"), System.Drawing.Image)
        Me.BtnRG.Location = New System.Drawing.Point(73, 58)
        Me.BtnRG.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRG.Name = "BtnRG"
        Me.BtnRG.Size = New System.Drawing.Size(36, 38)
        Me.BtnRG.TabIndex = 167
        '
        'BtnPesquisarCPF
        '
        Me.BtnPesquisarCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarCPF.Image = CType(resources.GetObject("BtnPesquisarCPF.Image"), System.Drawing.Image)
        Me.BtnPesquisarCPF.Location = New System.Drawing.Point(113, 112)
        Me.BtnPesquisarCPF.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarCPF.Name = "BtnPesquisarCPF"
        Me.BtnPesquisarCPF.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarCPF.TabIndex = 170
        Me.BtnPesquisarCPF.UseVisualStyleBackColor = True
        '
        'BtnCPF
        '
        Me.BtnCPF.Enabled = False
        Me.BtnCPF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCPF.Image = CType(resources.GetObject("BtnCPF.Image"), System.Drawing.Image)
        Me.BtnCPF.Location = New System.Drawing.Point(73, 101)
        Me.BtnCPF.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCPF.Name = "BtnCPF"
        Me.BtnCPF.Size = New System.Drawing.Size(36, 38)
        Me.BtnCPF.TabIndex = 169
        '
        'BtnPesquisarCRM
        '
        Me.BtnPesquisarCRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarCRM.Image = CType(resources.GetObject("BtnPesquisarCRM.Image"), System.Drawing.Image)
        Me.BtnPesquisarCRM.Location = New System.Drawing.Point(113, 153)
        Me.BtnPesquisarCRM.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarCRM.Name = "BtnPesquisarCRM"
        Me.BtnPesquisarCRM.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarCRM.TabIndex = 172
        Me.BtnPesquisarCRM.UseVisualStyleBackColor = True
        '
        'BtnCRM
        '
        Me.BtnCRM.Enabled = False
        Me.BtnCRM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCRM.Image = CType(resources.GetObject("BtnCRM.Image"), System.Drawing.Image)
        Me.BtnCRM.Location = New System.Drawing.Point(73, 143)
        Me.BtnCRM.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCRM.Name = "BtnCRM"
        Me.BtnCRM.Size = New System.Drawing.Size(36, 38)
        Me.BtnCRM.TabIndex = 171
        '
        'BtnPesquisarTitulo
        '
        Me.BtnPesquisarTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarTitulo.Image = CType(resources.GetObject("BtnPesquisarTitulo.Image"), System.Drawing.Image)
        Me.BtnPesquisarTitulo.Location = New System.Drawing.Point(352, 27)
        Me.BtnPesquisarTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarTitulo.Name = "BtnPesquisarTitulo"
        Me.BtnPesquisarTitulo.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarTitulo.TabIndex = 174
        Me.BtnPesquisarTitulo.UseVisualStyleBackColor = True
        '
        'BtnTitulo
        '
        Me.BtnTitulo.Enabled = False
        Me.BtnTitulo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTitulo.Image = CType(resources.GetObject("BtnTitulo.Image"), System.Drawing.Image)
        Me.BtnTitulo.Location = New System.Drawing.Point(312, 17)
        Me.BtnTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnTitulo.Name = "BtnTitulo"
        Me.BtnTitulo.Size = New System.Drawing.Size(36, 38)
        Me.BtnTitulo.TabIndex = 173
        '
        'BtnPesquisarRegMun
        '
        Me.BtnPesquisarRegMun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRegMun.Image = CType(resources.GetObject("BtnPesquisarRegMun.Image"), System.Drawing.Image)
        Me.BtnPesquisarRegMun.Location = New System.Drawing.Point(350, 69)
        Me.BtnPesquisarRegMun.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRegMun.Name = "BtnPesquisarRegMun"
        Me.BtnPesquisarRegMun.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRegMun.TabIndex = 176
        Me.BtnPesquisarRegMun.UseVisualStyleBackColor = True
        '
        'BtnRegMun
        '
        Me.BtnRegMun.Enabled = False
        Me.BtnRegMun.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegMun.Image = CType(resources.GetObject("BtnRegMun.Image"), System.Drawing.Image)
        Me.BtnRegMun.Location = New System.Drawing.Point(312, 59)
        Me.BtnRegMun.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRegMun.Name = "BtnRegMun"
        Me.BtnRegMun.Size = New System.Drawing.Size(36, 38)
        Me.BtnRegMun.TabIndex = 175
        '
        'BtnPesquisarRegEst
        '
        Me.BtnPesquisarRegEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRegEst.Image = CType(resources.GetObject("BtnPesquisarRegEst.Image"), System.Drawing.Image)
        Me.BtnPesquisarRegEst.Location = New System.Drawing.Point(350, 110)
        Me.BtnPesquisarRegEst.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRegEst.Name = "BtnPesquisarRegEst"
        Me.BtnPesquisarRegEst.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRegEst.TabIndex = 180
        Me.BtnPesquisarRegEst.UseVisualStyleBackColor = True
        '
        'BtnRegEst
        '
        Me.BtnRegEst.Enabled = False
        Me.BtnRegEst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegEst.Image = CType(resources.GetObject("BtnRegEst.Image"), System.Drawing.Image)
        Me.BtnRegEst.Location = New System.Drawing.Point(312, 100)
        Me.BtnRegEst.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRegEst.Name = "BtnRegEst"
        Me.BtnRegEst.Size = New System.Drawing.Size(36, 38)
        Me.BtnRegEst.TabIndex = 179
        '
        'BtnPesquisarRegFed
        '
        Me.BtnPesquisarRegFed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRegFed.Image = CType(resources.GetObject("BtnPesquisarRegFed.Image"), System.Drawing.Image)
        Me.BtnPesquisarRegFed.Location = New System.Drawing.Point(350, 151)
        Me.BtnPesquisarRegFed.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRegFed.Name = "BtnPesquisarRegFed"
        Me.BtnPesquisarRegFed.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRegFed.TabIndex = 182
        Me.BtnPesquisarRegFed.UseVisualStyleBackColor = True
        '
        'BtnRegFed
        '
        Me.BtnRegFed.Enabled = False
        Me.BtnRegFed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegFed.Image = CType(resources.GetObject("BtnRegFed.Image"), System.Drawing.Image)
        Me.BtnRegFed.Location = New System.Drawing.Point(313, 141)
        Me.BtnRegFed.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRegFed.Name = "BtnRegFed"
        Me.BtnRegFed.Size = New System.Drawing.Size(36, 38)
        Me.BtnRegFed.TabIndex = 181
        '
        'BtnPesquisarAlvLoc
        '
        Me.BtnPesquisarAlvLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarAlvLoc.Image = CType(resources.GetObject("BtnPesquisarAlvLoc.Image"), System.Drawing.Image)
        Me.BtnPesquisarAlvLoc.Location = New System.Drawing.Point(632, 27)
        Me.BtnPesquisarAlvLoc.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarAlvLoc.Name = "BtnPesquisarAlvLoc"
        Me.BtnPesquisarAlvLoc.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarAlvLoc.TabIndex = 184
        Me.BtnPesquisarAlvLoc.UseVisualStyleBackColor = True
        '
        'BtnAlvLoc
        '
        Me.BtnAlvLoc.Enabled = False
        Me.BtnAlvLoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlvLoc.Image = CType(resources.GetObject("BtnAlvLoc.Image"), System.Drawing.Image)
        Me.BtnAlvLoc.Location = New System.Drawing.Point(594, 17)
        Me.BtnAlvLoc.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnAlvLoc.Name = "BtnAlvLoc"
        Me.BtnAlvLoc.Size = New System.Drawing.Size(36, 38)
        Me.BtnAlvLoc.TabIndex = 183
        '
        'BtnPesquisarAlvSan
        '
        Me.BtnPesquisarAlvSan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarAlvSan.Image = CType(resources.GetObject("BtnPesquisarAlvSan.Image"), System.Drawing.Image)
        Me.BtnPesquisarAlvSan.Location = New System.Drawing.Point(632, 68)
        Me.BtnPesquisarAlvSan.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarAlvSan.Name = "BtnPesquisarAlvSan"
        Me.BtnPesquisarAlvSan.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarAlvSan.TabIndex = 186
        Me.BtnPesquisarAlvSan.UseVisualStyleBackColor = True
        '
        'BtnAlvSan
        '
        Me.BtnAlvSan.Enabled = False
        Me.BtnAlvSan.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlvSan.Image = CType(resources.GetObject("BtnAlvSan.Image"), System.Drawing.Image)
        Me.BtnAlvSan.Location = New System.Drawing.Point(594, 58)
        Me.BtnAlvSan.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnAlvSan.Name = "BtnAlvSan"
        Me.BtnAlvSan.Size = New System.Drawing.Size(36, 38)
        Me.BtnAlvSan.TabIndex = 185
        '
        'BtnPesquisarRegTJT
        '
        Me.BtnPesquisarRegTJT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRegTJT.Image = CType(resources.GetObject("BtnPesquisarRegTJT.Image"), System.Drawing.Image)
        Me.BtnPesquisarRegTJT.Location = New System.Drawing.Point(632, 107)
        Me.BtnPesquisarRegTJT.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRegTJT.Name = "BtnPesquisarRegTJT"
        Me.BtnPesquisarRegTJT.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRegTJT.TabIndex = 188
        Me.BtnPesquisarRegTJT.UseVisualStyleBackColor = True
        '
        'BtnRegTJT
        '
        Me.BtnRegTJT.Enabled = False
        Me.BtnRegTJT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegTJT.Image = CType(resources.GetObject("BtnRegTJT.Image"), System.Drawing.Image)
        Me.BtnRegTJT.Location = New System.Drawing.Point(595, 97)
        Me.BtnRegTJT.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRegTJT.Name = "BtnRegTJT"
        Me.BtnRegTJT.Size = New System.Drawing.Size(36, 38)
        Me.BtnRegTJT.TabIndex = 187
        '
        'BtnPesquisarRegBan
        '
        Me.BtnPesquisarRegBan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarRegBan.Image = CType(resources.GetObject("BtnPesquisarRegBan.Image"), System.Drawing.Image)
        Me.BtnPesquisarRegBan.Location = New System.Drawing.Point(632, 146)
        Me.BtnPesquisarRegBan.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPesquisarRegBan.Name = "BtnPesquisarRegBan"
        Me.BtnPesquisarRegBan.Size = New System.Drawing.Size(27, 25)
        Me.BtnPesquisarRegBan.TabIndex = 190
        Me.BtnPesquisarRegBan.UseVisualStyleBackColor = True
        '
        'BtnRegCon
        '
        Me.BtnRegCon.Enabled = False
        Me.BtnRegCon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegCon.Image = CType(resources.GetObject("BtnRegCon.Image"), System.Drawing.Image)
        Me.BtnRegCon.Location = New System.Drawing.Point(595, 136)
        Me.BtnRegCon.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRegCon.Name = "BtnRegCon"
        Me.BtnRegCon.Size = New System.Drawing.Size(36, 38)
        Me.BtnRegCon.TabIndex = 189
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Location = New System.Drawing.Point(708, 269)
        Me.btnGravar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(135, 44)
        Me.btnGravar.TabIndex = 191
        Me.btnGravar.Text = "Salvar Informações"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'MskDependentes
        '
        Me.MskDependentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDependentes.Location = New System.Drawing.Point(249, 194)
        Me.MskDependentes.Name = "MskDependentes"
        Me.MskDependentes.Size = New System.Drawing.Size(45, 26)
        Me.MskDependentes.TabIndex = 192
        Me.MskDependentes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MskCapacidade
        '
        Me.MskCapacidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskCapacidade.Location = New System.Drawing.Point(249, 226)
        Me.MskCapacidade.Name = "MskCapacidade"
        Me.MskCapacidade.Size = New System.Drawing.Size(45, 26)
        Me.MskCapacidade.TabIndex = 193
        Me.MskCapacidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(162, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 15)
        Me.Label1.TabIndex = 194
        Me.Label1.Text = "em"
        '
        'MskValidade
        '
        Me.MskValidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskValidade.Location = New System.Drawing.Point(192, 14)
        Me.MskValidade.Name = "MskValidade"
        Me.MskValidade.Size = New System.Drawing.Size(96, 26)
        Me.MskValidade.TabIndex = 195
        Me.MskValidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MskAuditoria
        '
        Me.MskAuditoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskAuditoria.Location = New System.Drawing.Point(73, 14)
        Me.MskAuditoria.Name = "MskAuditoria"
        Me.MskAuditoria.Size = New System.Drawing.Size(84, 26)
        Me.MskAuditoria.TabIndex = 197
        Me.MskAuditoria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 196
        Me.Label2.Text = "Auditoria"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.MskVencimento)
        Me.Panel1.Controls.Add(Me.rtbApoio)
        Me.Panel1.Controls.Add(Me.MskAuditoria)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.MskValidade)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(12, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(860, 138)
        Me.Panel1.TabIndex = 198
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 81)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 15)
        Me.Label3.TabIndex = 194
        Me.Label3.Text = "Validade Documentação"
        '
        'MskVencimento
        '
        Me.MskVencimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskVencimento.Location = New System.Drawing.Point(160, 71)
        Me.MskVencimento.Name = "MskVencimento"
        Me.MskVencimento.Size = New System.Drawing.Size(131, 31)
        Me.MskVencimento.TabIndex = 195
        Me.MskVencimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rtbApoio
        '
        Me.rtbApoio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rtbApoio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbApoio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbApoio.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.rtbApoio.Location = New System.Drawing.Point(318, 14)
        Me.rtbApoio.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rtbApoio.Name = "rtbApoio"
        Me.rtbApoio.Size = New System.Drawing.Size(525, 112)
        Me.rtbApoio.TabIndex = 327
        Me.rtbApoio.Text = ""
        '
        'BtnApagarFoto
        '
        Me.BtnApagarFoto.Enabled = False
        Me.BtnApagarFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarFoto.Image = CType(resources.GetObject("BtnApagarFoto.Image"), System.Drawing.Image)
        Me.BtnApagarFoto.Location = New System.Drawing.Point(138, 27)
        Me.BtnApagarFoto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarFoto.Name = "BtnApagarFoto"
        Me.BtnApagarFoto.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarFoto.TabIndex = 311
        Me.BtnApagarFoto.UseVisualStyleBackColor = True
        '
        'BtnApagarRG
        '
        Me.BtnApagarRG.Enabled = False
        Me.BtnApagarRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRG.Image = CType(resources.GetObject("BtnApagarRG.Image"), System.Drawing.Image)
        Me.BtnApagarRG.Location = New System.Drawing.Point(138, 68)
        Me.BtnApagarRG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRG.Name = "BtnApagarRG"
        Me.BtnApagarRG.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRG.TabIndex = 312
        Me.BtnApagarRG.UseVisualStyleBackColor = True
        '
        'BtnApagarCPF
        '
        Me.BtnApagarCPF.Enabled = False
        Me.BtnApagarCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarCPF.Image = CType(resources.GetObject("BtnApagarCPF.Image"), System.Drawing.Image)
        Me.BtnApagarCPF.Location = New System.Drawing.Point(138, 113)
        Me.BtnApagarCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarCPF.Name = "BtnApagarCPF"
        Me.BtnApagarCPF.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarCPF.TabIndex = 313
        Me.BtnApagarCPF.UseVisualStyleBackColor = True
        '
        'BtnApagarCRM
        '
        Me.BtnApagarCRM.Enabled = False
        Me.BtnApagarCRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarCRM.Image = CType(resources.GetObject("BtnApagarCRM.Image"), System.Drawing.Image)
        Me.BtnApagarCRM.Location = New System.Drawing.Point(138, 153)
        Me.BtnApagarCRM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarCRM.Name = "BtnApagarCRM"
        Me.BtnApagarCRM.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarCRM.TabIndex = 314
        Me.BtnApagarCRM.UseVisualStyleBackColor = True
        '
        'BtnApagarTitulo
        '
        Me.BtnApagarTitulo.Enabled = False
        Me.BtnApagarTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarTitulo.Image = CType(resources.GetObject("BtnApagarTitulo.Image"), System.Drawing.Image)
        Me.BtnApagarTitulo.Location = New System.Drawing.Point(377, 27)
        Me.BtnApagarTitulo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarTitulo.Name = "BtnApagarTitulo"
        Me.BtnApagarTitulo.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarTitulo.TabIndex = 315
        Me.BtnApagarTitulo.UseVisualStyleBackColor = True
        '
        'BtnApagarRegMun
        '
        Me.BtnApagarRegMun.Enabled = False
        Me.BtnApagarRegMun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRegMun.Image = CType(resources.GetObject("BtnApagarRegMun.Image"), System.Drawing.Image)
        Me.BtnApagarRegMun.Location = New System.Drawing.Point(376, 70)
        Me.BtnApagarRegMun.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRegMun.Name = "BtnApagarRegMun"
        Me.BtnApagarRegMun.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRegMun.TabIndex = 316
        Me.BtnApagarRegMun.UseVisualStyleBackColor = True
        '
        'BtnApagarRegEst
        '
        Me.BtnApagarRegEst.Enabled = False
        Me.BtnApagarRegEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRegEst.Image = CType(resources.GetObject("BtnApagarRegEst.Image"), System.Drawing.Image)
        Me.BtnApagarRegEst.Location = New System.Drawing.Point(376, 110)
        Me.BtnApagarRegEst.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRegEst.Name = "BtnApagarRegEst"
        Me.BtnApagarRegEst.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRegEst.TabIndex = 317
        Me.BtnApagarRegEst.UseVisualStyleBackColor = True
        '
        'BtnApagarRegFed
        '
        Me.BtnApagarRegFed.Enabled = False
        Me.BtnApagarRegFed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRegFed.Image = CType(resources.GetObject("BtnApagarRegFed.Image"), System.Drawing.Image)
        Me.BtnApagarRegFed.Location = New System.Drawing.Point(376, 151)
        Me.BtnApagarRegFed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRegFed.Name = "BtnApagarRegFed"
        Me.BtnApagarRegFed.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRegFed.TabIndex = 318
        Me.BtnApagarRegFed.UseVisualStyleBackColor = True
        '
        'BtnApagarAlvLoc
        '
        Me.BtnApagarAlvLoc.Enabled = False
        Me.BtnApagarAlvLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarAlvLoc.Image = CType(resources.GetObject("BtnApagarAlvLoc.Image"), System.Drawing.Image)
        Me.BtnApagarAlvLoc.Location = New System.Drawing.Point(658, 27)
        Me.BtnApagarAlvLoc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarAlvLoc.Name = "BtnApagarAlvLoc"
        Me.BtnApagarAlvLoc.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarAlvLoc.TabIndex = 319
        Me.BtnApagarAlvLoc.Text = "v"
        Me.BtnApagarAlvLoc.UseVisualStyleBackColor = True
        '
        'BtnApagarAlvSan
        '
        Me.BtnApagarAlvSan.Enabled = False
        Me.BtnApagarAlvSan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarAlvSan.Image = CType(resources.GetObject("BtnApagarAlvSan.Image"), System.Drawing.Image)
        Me.BtnApagarAlvSan.Location = New System.Drawing.Point(658, 67)
        Me.BtnApagarAlvSan.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarAlvSan.Name = "BtnApagarAlvSan"
        Me.BtnApagarAlvSan.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarAlvSan.TabIndex = 320
        Me.BtnApagarAlvSan.UseVisualStyleBackColor = True
        '
        'BtnApagarRegTJT
        '
        Me.BtnApagarRegTJT.Enabled = False
        Me.BtnApagarRegTJT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRegTJT.Image = CType(resources.GetObject("BtnApagarRegTJT.Image"), System.Drawing.Image)
        Me.BtnApagarRegTJT.Location = New System.Drawing.Point(658, 107)
        Me.BtnApagarRegTJT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRegTJT.Name = "BtnApagarRegTJT"
        Me.BtnApagarRegTJT.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRegTJT.TabIndex = 321
        Me.BtnApagarRegTJT.UseVisualStyleBackColor = True
        '
        'BtnApagarRegBan
        '
        Me.BtnApagarRegBan.Enabled = False
        Me.BtnApagarRegBan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRegBan.Image = CType(resources.GetObject("BtnApagarRegBan.Image"), System.Drawing.Image)
        Me.BtnApagarRegBan.Location = New System.Drawing.Point(658, 146)
        Me.BtnApagarRegBan.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRegBan.Name = "BtnApagarRegBan"
        Me.BtnApagarRegBan.Size = New System.Drawing.Size(27, 25)
        Me.BtnApagarRegBan.TabIndex = 322
        Me.BtnApagarRegBan.UseVisualStyleBackColor = True
        '
        'PanUpload
        '
        Me.PanUpload.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PanUpload.Controls.Add(Me.PicPessoa)
        Me.PanUpload.Controls.Add(Me.MskEmail)
        Me.PanUpload.Controls.Add(Me.Label5)
        Me.PanUpload.Controls.Add(Me.MskCelular)
        Me.PanUpload.Controls.Add(Me.Label4)
        Me.PanUpload.Controls.Add(Me.btnFoto)
        Me.PanUpload.Controls.Add(Me.BtnApagarRegBan)
        Me.PanUpload.Controls.Add(Me.MskDependentes)
        Me.PanUpload.Controls.Add(Me.btnGravar)
        Me.PanUpload.Controls.Add(Me.BtnCPF)
        Me.PanUpload.Controls.Add(Me.BtnApagarRegTJT)
        Me.PanUpload.Controls.Add(Me.LblDependentes)
        Me.PanUpload.Controls.Add(Me.MskCapacidade)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRG)
        Me.PanUpload.Controls.Add(Me.BtnApagarAlvSan)
        Me.PanUpload.Controls.Add(Me.LblCapacidade)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarCPF)
        Me.PanUpload.Controls.Add(Me.BtnApagarAlvLoc)
        Me.PanUpload.Controls.Add(Me.BtnRG)
        Me.PanUpload.Controls.Add(Me.BtnApagarRegFed)
        Me.PanUpload.Controls.Add(Me.BtnCRM)
        Me.PanUpload.Controls.Add(Me.BtnApagarRegEst)
        Me.PanUpload.Controls.Add(Me.btnPesquisarFoto)
        Me.PanUpload.Controls.Add(Me.BtnApagarRegMun)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarCRM)
        Me.PanUpload.Controls.Add(Me.BtnApagarTitulo)
        Me.PanUpload.Controls.Add(Me.BtnTitulo)
        Me.PanUpload.Controls.Add(Me.BtnApagarCRM)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarTitulo)
        Me.PanUpload.Controls.Add(Me.BtnApagarCPF)
        Me.PanUpload.Controls.Add(Me.BtnRegMun)
        Me.PanUpload.Controls.Add(Me.BtnApagarRG)
        Me.PanUpload.Controls.Add(Me.LblRegContaBancaria)
        Me.PanUpload.Controls.Add(Me.BtnApagarFoto)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRegMun)
        Me.PanUpload.Controls.Add(Me.LblRegTJT)
        Me.PanUpload.Controls.Add(Me.LblAlvaraSanitario)
        Me.PanUpload.Controls.Add(Me.LblAlvaraLocalizacao)
        Me.PanUpload.Controls.Add(Me.BtnRegEst)
        Me.PanUpload.Controls.Add(Me.LblRegFederal)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRegEst)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRegBan)
        Me.PanUpload.Controls.Add(Me.LblRegEstadual)
        Me.PanUpload.Controls.Add(Me.BtnRegCon)
        Me.PanUpload.Controls.Add(Me.BtnRegFed)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRegTJT)
        Me.PanUpload.Controls.Add(Me.LblRegMunicipal)
        Me.PanUpload.Controls.Add(Me.BtnRegTJT)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarRegFed)
        Me.PanUpload.Controls.Add(Me.LblFoto)
        Me.PanUpload.Controls.Add(Me.LblTitulo)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarAlvSan)
        Me.PanUpload.Controls.Add(Me.BtnAlvLoc)
        Me.PanUpload.Controls.Add(Me.LblRG)
        Me.PanUpload.Controls.Add(Me.LblCRM)
        Me.PanUpload.Controls.Add(Me.BtnAlvSan)
        Me.PanUpload.Controls.Add(Me.BtnPesquisarAlvLoc)
        Me.PanUpload.Controls.Add(Me.LblCPF)
        Me.PanUpload.Location = New System.Drawing.Point(12, 12)
        Me.PanUpload.Name = "PanUpload"
        Me.PanUpload.Size = New System.Drawing.Size(860, 334)
        Me.PanUpload.TabIndex = 323
        '
        'PicPessoa
        '
        Me.PicPessoa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicPessoa.Location = New System.Drawing.Point(724, 17)
        Me.PicPessoa.Name = "PicPessoa"
        Me.PicPessoa.Size = New System.Drawing.Size(119, 137)
        Me.PicPessoa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPessoa.TabIndex = 323
        Me.PicPessoa.TabStop = False
        '
        'MskEmail
        '
        Me.MskEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEmail.Location = New System.Drawing.Point(77, 263)
        Me.MskEmail.Name = "MskEmail"
        Me.MskEmail.Size = New System.Drawing.Size(404, 26)
        Me.MskEmail.TabIndex = 326
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 269)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 15)
        Me.Label5.TabIndex = 325
        Me.Label5.Text = "Email:"
        '
        'MskCelular
        '
        Me.MskCelular.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskCelular.Location = New System.Drawing.Point(79, 298)
        Me.MskCelular.Name = "MskCelular"
        Me.MskCelular.Size = New System.Drawing.Size(95, 26)
        Me.MskCelular.TabIndex = 324
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 304)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 15)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = "Celular:"
        '
        'FrmUploadDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 501)
        Me.Controls.Add(Me.PanUpload)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "FrmUploadDocumentos"
        Me.Text = "Upload Documentos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanUpload.ResumeLayout(False)
        Me.PanUpload.PerformLayout()
        CType(Me.PicPessoa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblFoto As Label
    Friend WithEvents LblDependentes As Label
    Friend WithEvents LblRegContaBancaria As Label
    Friend WithEvents LblRegTJT As Label
    Friend WithEvents LblAlvaraSanitario As Label
    Friend WithEvents LblAlvaraLocalizacao As Label
    Friend WithEvents LblRegFederal As Label
    Friend WithEvents LblRegEstadual As Label
    Friend WithEvents LblRegMunicipal As Label
    Friend WithEvents LblTitulo As Label
    Friend WithEvents LblCRM As Label
    Friend WithEvents LblCPF As Label
    Friend WithEvents LblRG As Label
    Friend WithEvents LblCapacidade As Label
    Friend WithEvents btnFoto As Button
    Friend WithEvents btnPesquisarFoto As Button
    Friend WithEvents BtnPesquisarRG As Button
    Friend WithEvents BtnRG As Button
    Friend WithEvents BtnPesquisarCPF As Button
    Friend WithEvents BtnCPF As Button
    Friend WithEvents BtnPesquisarCRM As Button
    Friend WithEvents BtnCRM As Button
    Friend WithEvents BtnPesquisarTitulo As Button
    Friend WithEvents BtnTitulo As Button
    Friend WithEvents BtnPesquisarRegMun As Button
    Friend WithEvents BtnRegMun As Button
    Friend WithEvents BtnPesquisarRegEst As Button
    Friend WithEvents BtnRegEst As Button
    Friend WithEvents BtnPesquisarRegFed As Button
    Friend WithEvents BtnRegFed As Button
    Friend WithEvents BtnPesquisarAlvLoc As Button
    Friend WithEvents BtnAlvLoc As Button
    Friend WithEvents BtnPesquisarAlvSan As Button
    Friend WithEvents BtnAlvSan As Button
    Friend WithEvents BtnPesquisarRegTJT As Button
    Friend WithEvents BtnRegTJT As Button
    Friend WithEvents BtnPesquisarRegBan As Button
    Friend WithEvents BtnRegCon As Button
    Friend WithEvents btnGravar As Button
    Friend WithEvents MskDependentes As MaskedTextBox
    Friend WithEvents MskCapacidade As MaskedTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents MskValidade As MaskedTextBox
    Friend WithEvents MskAuditoria As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MskVencimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnApagarFoto As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRG As System.Windows.Forms.Button
    Friend WithEvents BtnApagarCPF As System.Windows.Forms.Button
    Friend WithEvents BtnApagarCRM As System.Windows.Forms.Button
    Friend WithEvents BtnApagarTitulo As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRegMun As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRegEst As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRegFed As System.Windows.Forms.Button
    Friend WithEvents BtnApagarAlvLoc As System.Windows.Forms.Button
    Friend WithEvents BtnApagarAlvSan As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRegTJT As System.Windows.Forms.Button
    Friend WithEvents BtnApagarRegBan As System.Windows.Forms.Button
    Friend WithEvents PanUpload As System.Windows.Forms.Panel
    Friend WithEvents PicPessoa As System.Windows.Forms.PictureBox
    Friend WithEvents MskEmail As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MskCelular As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rtbApoio As System.Windows.Forms.RichTextBox
End Class
