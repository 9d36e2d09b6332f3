Partial Class FormContribuinte
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormContribuinte))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnApagarFoto = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CmbPesquisaCargo = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbPesquisaSecretaria = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbPesquisaTipoUsuario = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnPesquisaAvançada = New System.Windows.Forms.Button()
        Me.CmbMatricula = New System.Windows.Forms.ComboBox()
        Me.BtnPesquisaCPF = New System.Windows.Forms.Button()
        Me.BtnPesquisaMatricula = New System.Windows.Forms.Button()
        Me.lblMatricula = New System.Windows.Forms.Label()
        Me.txtCPFPesquisa = New System.Windows.Forms.TextBox()
        Me.cmbSituacaoAuxiliar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSituacao = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTitular = New System.Windows.Forms.Label()
        Me.BtnPesquisaFoto = New System.Windows.Forms.Button()
        Me.picPessoa = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCadastro = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CmbComunicacao = New System.Windows.Forms.ComboBox()
        Me.BtnApagarRG = New System.Windows.Forms.Button()
        Me.BtnApagarEstadoCivil = New System.Windows.Forms.Button()
        Me.BtnApagarCargo = New System.Windows.Forms.Button()
        Me.BtnApagarCPF = New System.Windows.Forms.Button()
        Me.BtnApagarEndereco = New System.Windows.Forms.Button()
        Me.PicCelular = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnVerCargo = New System.Windows.Forms.Button()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.PicEmail = New System.Windows.Forms.PictureBox()
        Me.BtnUploadCargo = New System.Windows.Forms.Button()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnHistoricoAlteracoes = New System.Windows.Forms.Button()
        Me.BtnUploadEndereco = New System.Windows.Forms.Button()
        Me.BtnHistoricoAutorizacoes = New System.Windows.Forms.Button()
        Me.btnVerEndereco = New System.Windows.Forms.Button()
        Me.DatConsignacao = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtRG = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConsignacao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnUploadRG = New System.Windows.Forms.Button()
        Me.BtnVerRG = New System.Windows.Forms.Button()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnUploadCPF = New System.Windows.Forms.Button()
        Me.DatGestante = New System.Windows.Forms.DateTimePicker()
        Me.BtnVerCPF = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbSexo = New System.Windows.Forms.ComboBox()
        Me.CmbCargo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbTipoUsuario = New System.Windows.Forms.ComboBox()
        Me.CmbSecretaria = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbEstadoCivil = New System.Windows.Forms.ComboBox()
        Me.lblIdade = New System.Windows.Forms.Label()
        Me.BtnUploadEstadoCivil = New System.Windows.Forms.Button()
        Me.BtnVerEstadoCivil = New System.Windows.Forms.Button()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCelular = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.DatLiberaPericia = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DatNascimento = New System.Windows.Forms.DateTimePicker()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tabAcesso = New System.Windows.Forms.TabPage()
        Me.lblValidadeSenha = New System.Windows.Forms.Label()
        Me.DatValidadeSenha = New System.Windows.Forms.DateTimePicker()
        Me.BtnReplicarBiometrias = New System.Windows.Forms.Button()
        Me.BtnExcluirTodasBiometrias = New System.Windows.Forms.Button()
        Me.lblBiometrias = New System.Windows.Forms.Label()
        Me.grdIdentifica = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.BtnConsultaBiometria = New System.Windows.Forms.Button()
        Me.GrpBiometria = New System.Windows.Forms.GroupBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.picMain = New System.Windows.Forms.PictureBox()
        Me.lblSituacao = New System.Windows.Forms.Label()
        Me.grpSenha = New System.Windows.Forms.GroupBox()
        Me.btnValidaSenha = New System.Windows.Forms.Button()
        Me.mskSenha = New System.Windows.Forms.MaskedTextBox()
        Me.grpSenhaConfirmacao = New System.Windows.Forms.GroupBox()
        Me.btnValidaSenhaConfirmacao = New System.Windows.Forms.Button()
        Me.mskSenhaConfirmacao = New System.Windows.Forms.MaskedTextBox()
        Me.BtnSalvarBiometria = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CmbRegistroSolsalia = New System.Windows.Forms.ComboBox()
        Me.BtnBiometria = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabDependentes = New System.Windows.Forms.TabPage()
        Me.BtnSalvarDependente = New System.Windows.Forms.Button()
        Me.GrdDependentes = New System.Windows.Forms.DataGridView()
        Me.TabProventos = New System.Windows.Forms.TabPage()
        Me.GrdProventos = New System.Windows.Forms.DataGridView()
        Me.BtnFichaFuncional = New System.Windows.Forms.Button()
        Me.GrdTransparencia = New System.Windows.Forms.DataGridView()
        Me.lblDataCadastro = New System.Windows.Forms.Label()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.grdContribuintes = New System.Windows.Forms.DataGridView()
        Me.BtnHistoricoCarteirinhas = New System.Windows.Forms.Button()
        Me.BtnSalvarRecadastramento = New System.Windows.Forms.Button()
        Me.AxGrFingerXCtrl1 = New AxGrFingerXLib.AxGrFingerXCtrl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnExclui = New System.Windows.Forms.Button()
        Me.BtnSalvar = New System.Windows.Forms.Button()
        Me.BtnImprimir = New System.Windows.Forms.Button()
        Me.BtnLimpar = New System.Windows.Forms.Button()
        Me.GrpMedico = New System.Windows.Forms.GroupBox()
        Me.BtnGuia = New System.Windows.Forms.Button()
        Me.BtnHistoricoValidacao = New System.Windows.Forms.Button()
        Me.BtnAtendimentos = New System.Windows.Forms.Button()
        Me.BtnCarteirinha = New System.Windows.Forms.Button()
        Me.BtnCENED = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picPessoa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabCadastro.SuspendLayout()
        CType(Me.PicCelular, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAcesso.SuspendLayout()
        CType(Me.grdIdentifica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GrpBiometria.SuspendLayout()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSenha.SuspendLayout()
        Me.grpSenhaConfirmacao.SuspendLayout()
        Me.TabDependentes.SuspendLayout()
        CType(Me.GrdDependentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProventos.SuspendLayout()
        CType(Me.GrdProventos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdTransparencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdContribuintes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxGrFingerXCtrl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GrpMedico.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.BtnApagarFoto)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.lblTitular)
        Me.GroupBox1.Controls.Add(Me.BtnPesquisaFoto)
        Me.GroupBox1.Controls.Add(Me.picPessoa)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.lblDataCadastro)
        Me.GroupBox1.Controls.Add(Me.btnPesquisar)
        Me.GroupBox1.Controls.Add(Me.grdContribuintes)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(5, 52)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(858, 491)
        Me.GroupBox1.TabIndex = 213
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados Primários"
        '
        'BtnApagarFoto
        '
        Me.BtnApagarFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarFoto.Image = CType(resources.GetObject("BtnApagarFoto.Image"), System.Drawing.Image)
        Me.BtnApagarFoto.Location = New System.Drawing.Point(818, 62)
        Me.BtnApagarFoto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarFoto.Name = "BtnApagarFoto"
        Me.BtnApagarFoto.Size = New System.Drawing.Size(28, 31)
        Me.BtnApagarFoto.TabIndex = 313
        Me.BtnApagarFoto.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.CmbPesquisaCargo)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.CmbPesquisaSecretaria)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.CmbPesquisaTipoUsuario)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.BtnPesquisaAvançada)
        Me.Panel3.Controls.Add(Me.CmbMatricula)
        Me.Panel3.Controls.Add(Me.BtnPesquisaCPF)
        Me.Panel3.Controls.Add(Me.BtnPesquisaMatricula)
        Me.Panel3.Controls.Add(Me.lblMatricula)
        Me.Panel3.Controls.Add(Me.txtCPFPesquisa)
        Me.Panel3.Controls.Add(Me.cmbSituacaoAuxiliar)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cmbSituacao)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtNome)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(8, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(695, 75)
        Me.Panel3.TabIndex = 298
        '
        'CmbPesquisaCargo
        '
        Me.CmbPesquisaCargo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPesquisaCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPesquisaCargo.FormattingEnabled = True
        Me.CmbPesquisaCargo.Items.AddRange(New Object() {"Ativo", "Suspenso", "Temporário"})
        Me.CmbPesquisaCargo.Location = New System.Drawing.Point(251, 137)
        Me.CmbPesquisaCargo.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbPesquisaCargo.Name = "CmbPesquisaCargo"
        Me.CmbPesquisaCargo.Size = New System.Drawing.Size(252, 24)
        Me.CmbPesquisaCargo.TabIndex = 319
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(199, 143)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 15)
        Me.Label25.TabIndex = 320
        Me.Label25.Text = "Cargo :"
        '
        'CmbPesquisaSecretaria
        '
        Me.CmbPesquisaSecretaria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPesquisaSecretaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPesquisaSecretaria.FormattingEnabled = True
        Me.CmbPesquisaSecretaria.Items.AddRange(New Object() {"Ativo", "Suspenso", "Temporário"})
        Me.CmbPesquisaSecretaria.Location = New System.Drawing.Point(251, 104)
        Me.CmbPesquisaSecretaria.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbPesquisaSecretaria.Name = "CmbPesquisaSecretaria"
        Me.CmbPesquisaSecretaria.Size = New System.Drawing.Size(340, 24)
        Me.CmbPesquisaSecretaria.TabIndex = 317
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(176, 109)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 15)
        Me.Label24.TabIndex = 318
        Me.Label24.Text = "Secretaria ;"
        '
        'CmbPesquisaTipoUsuario
        '
        Me.CmbPesquisaTipoUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPesquisaTipoUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPesquisaTipoUsuario.FormattingEnabled = True
        Me.CmbPesquisaTipoUsuario.Items.AddRange(New Object() {"Ativo", "Suspenso", "Temporário"})
        Me.CmbPesquisaTipoUsuario.Location = New System.Drawing.Point(251, 72)
        Me.CmbPesquisaTipoUsuario.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbPesquisaTipoUsuario.Name = "CmbPesquisaTipoUsuario"
        Me.CmbPesquisaTipoUsuario.Size = New System.Drawing.Size(93, 24)
        Me.CmbPesquisaTipoUsuario.TabIndex = 315
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(145, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 15)
        Me.Label23.TabIndex = 316
        Me.Label23.Text = "Tipo de Usuário :"
        '
        'BtnPesquisaAvançada
        '
        Me.BtnPesquisaAvançada.BackColor = System.Drawing.Color.LightYellow
        Me.BtnPesquisaAvançada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisaAvançada.Location = New System.Drawing.Point(553, 45)
        Me.BtnPesquisaAvançada.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPesquisaAvançada.Name = "BtnPesquisaAvançada"
        Me.BtnPesquisaAvançada.Size = New System.Drawing.Size(126, 24)
        Me.BtnPesquisaAvançada.TabIndex = 314
        Me.BtnPesquisaAvançada.Text = "Pesquisa Avançada"
        Me.BtnPesquisaAvançada.UseVisualStyleBackColor = False
        '
        'CmbMatricula
        '
        Me.CmbMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMatricula.FormattingEnabled = True
        Me.CmbMatricula.Location = New System.Drawing.Point(72, 2)
        Me.CmbMatricula.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbMatricula.Name = "CmbMatricula"
        Me.CmbMatricula.Size = New System.Drawing.Size(97, 24)
        Me.CmbMatricula.TabIndex = 313
        '
        'BtnPesquisaCPF
        '
        Me.BtnPesquisaCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisaCPF.Image = CType(resources.GetObject("BtnPesquisaCPF.Image"), System.Drawing.Image)
        Me.BtnPesquisaCPF.Location = New System.Drawing.Point(168, 26)
        Me.BtnPesquisaCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPesquisaCPF.Name = "BtnPesquisaCPF"
        Me.BtnPesquisaCPF.Size = New System.Drawing.Size(26, 25)
        Me.BtnPesquisaCPF.TabIndex = 312
        Me.BtnPesquisaCPF.UseVisualStyleBackColor = True
        '
        'BtnPesquisaMatricula
        '
        Me.BtnPesquisaMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisaMatricula.Image = CType(resources.GetObject("BtnPesquisaMatricula.Image"), System.Drawing.Image)
        Me.BtnPesquisaMatricula.Location = New System.Drawing.Point(168, 1)
        Me.BtnPesquisaMatricula.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPesquisaMatricula.Name = "BtnPesquisaMatricula"
        Me.BtnPesquisaMatricula.Size = New System.Drawing.Size(26, 25)
        Me.BtnPesquisaMatricula.TabIndex = 311
        Me.BtnPesquisaMatricula.UseVisualStyleBackColor = True
        '
        'lblMatricula
        '
        Me.lblMatricula.AutoSize = True
        Me.lblMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatricula.Location = New System.Drawing.Point(11, 7)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(61, 15)
        Me.lblMatricula.TabIndex = 13
        Me.lblMatricula.Text = "Matricula:"
        '
        'txtCPFPesquisa
        '
        Me.txtCPFPesquisa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPFPesquisa.Location = New System.Drawing.Point(72, 28)
        Me.txtCPFPesquisa.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCPFPesquisa.MaxLength = 14
        Me.txtCPFPesquisa.Name = "txtCPFPesquisa"
        Me.txtCPFPesquisa.Size = New System.Drawing.Size(97, 22)
        Me.txtCPFPesquisa.TabIndex = 2
        '
        'cmbSituacaoAuxiliar
        '
        Me.cmbSituacaoAuxiliar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSituacaoAuxiliar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSituacaoAuxiliar.FormattingEnabled = True
        Me.cmbSituacaoAuxiliar.Items.AddRange(New Object() {"Ativo", "Aposentado", "Pensionista", "Exonerado", "Licença Interesse", "Falecido", "Desvinculado", "Divorcio/Separação", "Titular Suspenso"})
        Me.cmbSituacaoAuxiliar.Location = New System.Drawing.Point(353, 26)
        Me.cmbSituacaoAuxiliar.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbSituacaoAuxiliar.Name = "cmbSituacaoAuxiliar"
        Me.cmbSituacaoAuxiliar.Size = New System.Drawing.Size(160, 24)
        Me.cmbSituacaoAuxiliar.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "CPF:"
        '
        'cmbSituacao
        '
        Me.cmbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSituacao.FormattingEnabled = True
        Me.cmbSituacao.Items.AddRange(New Object() {"Ativo", "Suspenso", "Temporário"})
        Me.cmbSituacao.Location = New System.Drawing.Point(252, 26)
        Me.cmbSituacao.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbSituacao.Name = "cmbSituacao"
        Me.cmbSituacao.Size = New System.Drawing.Size(93, 24)
        Me.cmbSituacao.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(200, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 15)
        Me.Label19.TabIndex = 299
        Me.Label19.Text = "Situação :"
        '
        'txtNome
        '
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(252, 4)
        Me.txtNome.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(422, 22)
        Me.txtNome.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(200, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 15)
        Me.Label15.TabIndex = 286
        Me.Label15.Text = "Nome:"
        '
        'lblTitular
        '
        Me.lblTitular.AutoSize = True
        Me.lblTitular.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitular.ForeColor = System.Drawing.Color.Maroon
        Me.lblTitular.Location = New System.Drawing.Point(32, 470)
        Me.lblTitular.Name = "lblTitular"
        Me.lblTitular.Size = New System.Drawing.Size(47, 15)
        Me.lblTitular.TabIndex = 312
        Me.lblTitular.Text = "Titular :"
        Me.lblTitular.Visible = False
        '
        'BtnPesquisaFoto
        '
        Me.BtnPesquisaFoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisaFoto.Image = CType(resources.GetObject("BtnPesquisaFoto.Image"), System.Drawing.Image)
        Me.BtnPesquisaFoto.Location = New System.Drawing.Point(818, 36)
        Me.BtnPesquisaFoto.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPesquisaFoto.Name = "BtnPesquisaFoto"
        Me.BtnPesquisaFoto.Size = New System.Drawing.Size(30, 30)
        Me.BtnPesquisaFoto.TabIndex = 310
        Me.BtnPesquisaFoto.UseVisualStyleBackColor = True
        '
        'picPessoa
        '
        Me.picPessoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPessoa.Location = New System.Drawing.Point(746, 14)
        Me.picPessoa.Name = "picPessoa"
        Me.picPessoa.Size = New System.Drawing.Size(70, 79)
        Me.picPessoa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPessoa.TabIndex = 287
        Me.picPessoa.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabCadastro)
        Me.TabControl1.Controls.Add(Me.tabAcesso)
        Me.TabControl1.Controls.Add(Me.TabDependentes)
        Me.TabControl1.Controls.Add(Me.TabProventos)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 98)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(844, 369)
        Me.TabControl1.TabIndex = 309
        '
        'tabCadastro
        '
        Me.tabCadastro.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tabCadastro.Controls.Add(Me.Label26)
        Me.tabCadastro.Controls.Add(Me.CmbComunicacao)
        Me.tabCadastro.Controls.Add(Me.BtnApagarRG)
        Me.tabCadastro.Controls.Add(Me.BtnApagarEstadoCivil)
        Me.tabCadastro.Controls.Add(Me.BtnApagarCargo)
        Me.tabCadastro.Controls.Add(Me.BtnApagarCPF)
        Me.tabCadastro.Controls.Add(Me.BtnApagarEndereco)
        Me.tabCadastro.Controls.Add(Me.PicCelular)
        Me.tabCadastro.Controls.Add(Me.Label4)
        Me.tabCadastro.Controls.Add(Me.BtnVerCargo)
        Me.tabCadastro.Controls.Add(Me.txtEndereco)
        Me.tabCadastro.Controls.Add(Me.PicEmail)
        Me.tabCadastro.Controls.Add(Me.BtnUploadCargo)
        Me.tabCadastro.Controls.Add(Me.txtCidade)
        Me.tabCadastro.Controls.Add(Me.Label1)
        Me.tabCadastro.Controls.Add(Me.BtnHistoricoAlteracoes)
        Me.tabCadastro.Controls.Add(Me.BtnUploadEndereco)
        Me.tabCadastro.Controls.Add(Me.BtnHistoricoAutorizacoes)
        Me.tabCadastro.Controls.Add(Me.btnVerEndereco)
        Me.tabCadastro.Controls.Add(Me.DatConsignacao)
        Me.tabCadastro.Controls.Add(Me.Label5)
        Me.tabCadastro.Controls.Add(Me.Label21)
        Me.tabCadastro.Controls.Add(Me.txtRG)
        Me.tabCadastro.Controls.Add(Me.Label20)
        Me.tabCadastro.Controls.Add(Me.Label2)
        Me.tabCadastro.Controls.Add(Me.txtConsignacao)
        Me.tabCadastro.Controls.Add(Me.Label6)
        Me.tabCadastro.Controls.Add(Me.BtnUploadRG)
        Me.tabCadastro.Controls.Add(Me.BtnVerRG)
        Me.tabCadastro.Controls.Add(Me.txtCPF)
        Me.tabCadastro.Controls.Add(Me.Label7)
        Me.tabCadastro.Controls.Add(Me.BtnUploadCPF)
        Me.tabCadastro.Controls.Add(Me.DatGestante)
        Me.tabCadastro.Controls.Add(Me.BtnVerCPF)
        Me.tabCadastro.Controls.Add(Me.Label18)
        Me.tabCadastro.Controls.Add(Me.cmbSexo)
        Me.tabCadastro.Controls.Add(Me.CmbCargo)
        Me.tabCadastro.Controls.Add(Me.Label8)
        Me.tabCadastro.Controls.Add(Me.Label16)
        Me.tabCadastro.Controls.Add(Me.cmbTipoUsuario)
        Me.tabCadastro.Controls.Add(Me.CmbSecretaria)
        Me.tabCadastro.Controls.Add(Me.Label9)
        Me.tabCadastro.Controls.Add(Me.Label17)
        Me.tabCadastro.Controls.Add(Me.cmbEstadoCivil)
        Me.tabCadastro.Controls.Add(Me.lblIdade)
        Me.tabCadastro.Controls.Add(Me.BtnUploadEstadoCivil)
        Me.tabCadastro.Controls.Add(Me.BtnVerEstadoCivil)
        Me.tabCadastro.Controls.Add(Me.txtTelefone)
        Me.tabCadastro.Controls.Add(Me.Label12)
        Me.tabCadastro.Controls.Add(Me.txtCelular)
        Me.tabCadastro.Controls.Add(Me.Label11)
        Me.tabCadastro.Controls.Add(Me.Label14)
        Me.tabCadastro.Controls.Add(Me.txtBairro)
        Me.tabCadastro.Controls.Add(Me.DatLiberaPericia)
        Me.tabCadastro.Controls.Add(Me.Label10)
        Me.tabCadastro.Controls.Add(Me.DatNascimento)
        Me.tabCadastro.Controls.Add(Me.txtEmail)
        Me.tabCadastro.Controls.Add(Me.Label13)
        Me.tabCadastro.ForeColor = System.Drawing.Color.Maroon
        Me.tabCadastro.Location = New System.Drawing.Point(4, 21)
        Me.tabCadastro.Name = "tabCadastro"
        Me.tabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCadastro.Size = New System.Drawing.Size(836, 344)
        Me.tabCadastro.TabIndex = 0
        Me.tabCadastro.Text = "Cadastro Geral"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(546, 189)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(227, 15)
        Me.Label26.TabIndex = 316
        Me.Label26.Text = "Preferência de Comunicação Eletrônica "
        '
        'CmbComunicacao
        '
        Me.CmbComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbComunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbComunicacao.FormattingEnabled = True
        Me.CmbComunicacao.Items.AddRange(New Object() {"Não Receber", "Email", "SMS", "Whats"})
        Me.CmbComunicacao.Location = New System.Drawing.Point(573, 206)
        Me.CmbComunicacao.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbComunicacao.Name = "CmbComunicacao"
        Me.CmbComunicacao.Size = New System.Drawing.Size(170, 24)
        Me.CmbComunicacao.TabIndex = 315
        '
        'BtnApagarRG
        '
        Me.BtnApagarRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarRG.Image = CType(resources.GetObject("BtnApagarRG.Image"), System.Drawing.Image)
        Me.BtnApagarRG.Location = New System.Drawing.Point(573, 64)
        Me.BtnApagarRG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarRG.Name = "BtnApagarRG"
        Me.BtnApagarRG.Size = New System.Drawing.Size(27, 26)
        Me.BtnApagarRG.TabIndex = 314
        Me.BtnApagarRG.UseVisualStyleBackColor = True
        '
        'BtnApagarEstadoCivil
        '
        Me.BtnApagarEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarEstadoCivil.Image = CType(resources.GetObject("BtnApagarEstadoCivil.Image"), System.Drawing.Image)
        Me.BtnApagarEstadoCivil.Location = New System.Drawing.Point(550, 131)
        Me.BtnApagarEstadoCivil.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarEstadoCivil.Name = "BtnApagarEstadoCivil"
        Me.BtnApagarEstadoCivil.Size = New System.Drawing.Size(27, 26)
        Me.BtnApagarEstadoCivil.TabIndex = 313
        Me.BtnApagarEstadoCivil.UseVisualStyleBackColor = True
        '
        'BtnApagarCargo
        '
        Me.BtnApagarCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarCargo.Image = CType(resources.GetObject("BtnApagarCargo.Image"), System.Drawing.Image)
        Me.BtnApagarCargo.Location = New System.Drawing.Point(748, 97)
        Me.BtnApagarCargo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarCargo.Name = "BtnApagarCargo"
        Me.BtnApagarCargo.Size = New System.Drawing.Size(27, 26)
        Me.BtnApagarCargo.TabIndex = 312
        Me.BtnApagarCargo.UseVisualStyleBackColor = True
        '
        'BtnApagarCPF
        '
        Me.BtnApagarCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarCPF.Image = CType(resources.GetObject("BtnApagarCPF.Image"), System.Drawing.Image)
        Me.BtnApagarCPF.Location = New System.Drawing.Point(792, 61)
        Me.BtnApagarCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarCPF.Name = "BtnApagarCPF"
        Me.BtnApagarCPF.Size = New System.Drawing.Size(27, 26)
        Me.BtnApagarCPF.TabIndex = 311
        Me.BtnApagarCPF.UseVisualStyleBackColor = True
        '
        'BtnApagarEndereco
        '
        Me.BtnApagarEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApagarEndereco.Image = CType(resources.GetObject("BtnApagarEndereco.Image"), System.Drawing.Image)
        Me.BtnApagarEndereco.Location = New System.Drawing.Point(573, 10)
        Me.BtnApagarEndereco.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnApagarEndereco.Name = "BtnApagarEndereco"
        Me.BtnApagarEndereco.Size = New System.Drawing.Size(27, 26)
        Me.BtnApagarEndereco.TabIndex = 310
        Me.BtnApagarEndereco.UseVisualStyleBackColor = True
        '
        'PicCelular
        '
        Me.PicCelular.Image = CType(resources.GetObject("PicCelular.Image"), System.Drawing.Image)
        Me.PicCelular.Location = New System.Drawing.Point(382, 158)
        Me.PicCelular.Name = "PicCelular"
        Me.PicCelular.Size = New System.Drawing.Size(29, 28)
        Me.PicCelular.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCelular.TabIndex = 309
        Me.PicCelular.TabStop = False
        Me.PicCelular.Tag = "Autorização de atendimento por QrCode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Endereço:"
        '
        'BtnVerCargo
        '
        Me.BtnVerCargo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerCargo.Image = CType(resources.GetObject("BtnVerCargo.Image"), System.Drawing.Image)
        Me.BtnVerCargo.Location = New System.Drawing.Point(700, 97)
        Me.BtnVerCargo.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnVerCargo.Name = "BtnVerCargo"
        Me.BtnVerCargo.Size = New System.Drawing.Size(27, 26)
        Me.BtnVerCargo.TabIndex = 307
        '
        'txtEndereco
        '
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(105, 14)
        Me.txtEndereco.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(420, 22)
        Me.txtEndereco.TabIndex = 5
        '
        'PicEmail
        '
        Me.PicEmail.Image = CType(resources.GetObject("PicEmail.Image"), System.Drawing.Image)
        Me.PicEmail.Location = New System.Drawing.Point(775, 202)
        Me.PicEmail.Name = "PicEmail"
        Me.PicEmail.Size = New System.Drawing.Size(29, 28)
        Me.PicEmail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEmail.TabIndex = 84
        Me.PicEmail.TabStop = False
        Me.PicEmail.Tag = "Autorização de atendimento por QrCode"
        '
        'BtnUploadCargo
        '
        Me.BtnUploadCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUploadCargo.Image = CType(resources.GetObject("BtnUploadCargo.Image"), System.Drawing.Image)
        Me.BtnUploadCargo.Location = New System.Drawing.Point(725, 96)
        Me.BtnUploadCargo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnUploadCargo.Name = "BtnUploadCargo"
        Me.BtnUploadCargo.Size = New System.Drawing.Size(27, 27)
        Me.BtnUploadCargo.TabIndex = 308
        Me.BtnUploadCargo.UseVisualStyleBackColor = True
        '
        'txtCidade
        '
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(105, 41)
        Me.txtCidade.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCidade.MaxLength = 60
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(227, 22)
        Me.txtCidade.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Cidade:"
        '
        'BtnHistoricoAlteracoes
        '
        Me.BtnHistoricoAlteracoes.BackColor = System.Drawing.Color.LightYellow
        Me.BtnHistoricoAlteracoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHistoricoAlteracoes.Location = New System.Drawing.Point(748, 277)
        Me.BtnHistoricoAlteracoes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnHistoricoAlteracoes.Name = "BtnHistoricoAlteracoes"
        Me.BtnHistoricoAlteracoes.Size = New System.Drawing.Size(82, 37)
        Me.BtnHistoricoAlteracoes.TabIndex = 280
        Me.BtnHistoricoAlteracoes.Text = "Histórico de  Alterações"
        Me.BtnHistoricoAlteracoes.UseVisualStyleBackColor = False
        '
        'BtnUploadEndereco
        '
        Me.BtnUploadEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUploadEndereco.Image = CType(resources.GetObject("BtnUploadEndereco.Image"), System.Drawing.Image)
        Me.BtnUploadEndereco.Location = New System.Drawing.Point(550, 10)
        Me.BtnUploadEndereco.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnUploadEndereco.Name = "BtnUploadEndereco"
        Me.BtnUploadEndereco.Size = New System.Drawing.Size(27, 27)
        Me.BtnUploadEndereco.TabIndex = 166
        Me.BtnUploadEndereco.UseVisualStyleBackColor = True
        '
        'BtnHistoricoAutorizacoes
        '
        Me.BtnHistoricoAutorizacoes.BackColor = System.Drawing.Color.LightYellow
        Me.BtnHistoricoAutorizacoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHistoricoAutorizacoes.Location = New System.Drawing.Point(658, 277)
        Me.BtnHistoricoAutorizacoes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnHistoricoAutorizacoes.Name = "BtnHistoricoAutorizacoes"
        Me.BtnHistoricoAutorizacoes.Size = New System.Drawing.Size(83, 37)
        Me.BtnHistoricoAutorizacoes.TabIndex = 278
        Me.BtnHistoricoAutorizacoes.Text = "Histórico de  Autorização"
        Me.BtnHistoricoAutorizacoes.UseVisualStyleBackColor = False
        '
        'btnVerEndereco
        '
        Me.btnVerEndereco.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerEndereco.Image = CType(resources.GetObject("btnVerEndereco.Image"), System.Drawing.Image)
        Me.btnVerEndereco.Location = New System.Drawing.Point(525, 10)
        Me.btnVerEndereco.Margin = New System.Windows.Forms.Padding(2)
        Me.btnVerEndereco.Name = "btnVerEndereco"
        Me.btnVerEndereco.Size = New System.Drawing.Size(27, 26)
        Me.btnVerEndereco.TabIndex = 165
        '
        'DatConsignacao
        '
        Me.DatConsignacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatConsignacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatConsignacao.Location = New System.Drawing.Point(546, 269)
        Me.DatConsignacao.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatConsignacao.Name = "DatConsignacao"
        Me.DatConsignacao.Size = New System.Drawing.Size(94, 22)
        Me.DatConsignacao.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(28, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "Nascimento:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(444, 272)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 15)
        Me.Label21.TabIndex = 304
        Me.Label21.Text = "Data Atualização:"
        '
        'txtRG
        '
        Me.txtRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRG.Location = New System.Drawing.Point(426, 68)
        Me.txtRG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRG.MaxLength = 14
        Me.txtRG.Name = "txtRG"
        Me.txtRG.Size = New System.Drawing.Size(97, 22)
        Me.txtRG.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(104, 269)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(218, 15)
        Me.Label20.TabIndex = 303
        Me.Label20.Text = "Salário Disponível para Consignação: :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(399, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 15)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "RG :"
        '
        'txtConsignacao
        '
        Me.txtConsignacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsignacao.Location = New System.Drawing.Point(328, 269)
        Me.txtConsignacao.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtConsignacao.MaxLength = 14
        Me.txtConsignacao.Name = "txtConsignacao"
        Me.txtConsignacao.Size = New System.Drawing.Size(109, 22)
        Me.txtConsignacao.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(247, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 172
        Me.Label6.Text = "Sexo :"
        '
        'BtnUploadRG
        '
        Me.BtnUploadRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUploadRG.Image = CType(resources.GetObject("BtnUploadRG.Image"), System.Drawing.Image)
        Me.BtnUploadRG.Location = New System.Drawing.Point(550, 63)
        Me.BtnUploadRG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnUploadRG.Name = "BtnUploadRG"
        Me.BtnUploadRG.Size = New System.Drawing.Size(27, 27)
        Me.BtnUploadRG.TabIndex = 174
        Me.BtnUploadRG.UseVisualStyleBackColor = True
        '
        'BtnVerRG
        '
        Me.BtnVerRG.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerRG.Image = CType(resources.GetObject("BtnVerRG.Image"), System.Drawing.Image)
        Me.BtnVerRG.Location = New System.Drawing.Point(525, 64)
        Me.BtnVerRG.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnVerRG.Name = "BtnVerRG"
        Me.BtnVerRG.Size = New System.Drawing.Size(27, 26)
        Me.BtnVerRG.TabIndex = 173
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(646, 68)
        Me.txtCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCPF.MaxLength = 14
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(97, 22)
        Me.txtCPF.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(617, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 15)
        Me.Label7.TabIndex = 176
        Me.Label7.Text = "CPF:"
        '
        'BtnUploadCPF
        '
        Me.BtnUploadCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUploadCPF.Image = CType(resources.GetObject("BtnUploadCPF.Image"), System.Drawing.Image)
        Me.BtnUploadCPF.Location = New System.Drawing.Point(771, 61)
        Me.BtnUploadCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnUploadCPF.Name = "BtnUploadCPF"
        Me.BtnUploadCPF.Size = New System.Drawing.Size(27, 27)
        Me.BtnUploadCPF.TabIndex = 178
        Me.BtnUploadCPF.UseVisualStyleBackColor = True
        '
        'DatGestante
        '
        Me.DatGestante.CustomFormat = " "
        Me.DatGestante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatGestante.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatGestante.Location = New System.Drawing.Point(356, 222)
        Me.DatGestante.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatGestante.Name = "DatGestante"
        Me.DatGestante.Size = New System.Drawing.Size(94, 22)
        Me.DatGestante.TabIndex = 20
        '
        'BtnVerCPF
        '
        Me.BtnVerCPF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerCPF.Image = CType(resources.GetObject("BtnVerCPF.Image"), System.Drawing.Image)
        Me.BtnVerCPF.Location = New System.Drawing.Point(748, 62)
        Me.BtnVerCPF.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnVerCPF.Name = "BtnVerCPF"
        Me.BtnVerCPF.Size = New System.Drawing.Size(27, 26)
        Me.BtnVerCPF.TabIndex = 177
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(104, 226)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(252, 15)
        Me.Label18.TabIndex = 295
        Me.Label18.Text = "Gestante iniciou período da 37 semana em : "
        '
        'cmbSexo
        '
        Me.cmbSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSexo.FormattingEnabled = True
        Me.cmbSexo.Items.AddRange(New Object() {"Masculino", "Feminino"})
        Me.cmbSexo.Location = New System.Drawing.Point(293, 67)
        Me.cmbSexo.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.Size = New System.Drawing.Size(93, 24)
        Me.cmbSexo.TabIndex = 8
        '
        'CmbCargo
        '
        Me.CmbCargo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCargo.FormattingEnabled = True
        Me.CmbCargo.Location = New System.Drawing.Point(546, 99)
        Me.CmbCargo.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbCargo.Name = "CmbCargo"
        Me.CmbCargo.Size = New System.Drawing.Size(155, 24)
        Me.CmbCargo.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 15)
        Me.Label8.TabIndex = 259
        Me.Label8.Text = "Tipo de Usuário :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(502, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 15)
        Me.Label16.TabIndex = 293
        Me.Label16.Text = "Cargo:"
        '
        'cmbTipoUsuario
        '
        Me.cmbTipoUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoUsuario.FormattingEnabled = True
        Me.cmbTipoUsuario.Location = New System.Drawing.Point(126, 131)
        Me.cmbTipoUsuario.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbTipoUsuario.Name = "cmbTipoUsuario"
        Me.cmbTipoUsuario.Size = New System.Drawing.Size(133, 24)
        Me.cmbTipoUsuario.TabIndex = 13
        '
        'CmbSecretaria
        '
        Me.CmbSecretaria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSecretaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSecretaria.FormattingEnabled = True
        Me.CmbSecretaria.Location = New System.Drawing.Point(107, 99)
        Me.CmbSecretaria.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbSecretaria.Name = "CmbSecretaria"
        Me.CmbSecretaria.Size = New System.Drawing.Size(395, 24)
        Me.CmbSecretaria.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(270, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 15)
        Me.Label9.TabIndex = 261
        Me.Label9.Text = "Estado Civil :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(28, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 15)
        Me.Label17.TabIndex = 291
        Me.Label17.Text = "Secretaria :"
        '
        'cmbEstadoCivil
        '
        Me.cmbEstadoCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEstadoCivil.FormattingEnabled = True
        Me.cmbEstadoCivil.Location = New System.Drawing.Point(351, 131)
        Me.cmbEstadoCivil.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbEstadoCivil.Name = "cmbEstadoCivil"
        Me.cmbEstadoCivil.Size = New System.Drawing.Size(143, 24)
        Me.cmbEstadoCivil.TabIndex = 14
        '
        'lblIdade
        '
        Me.lblIdade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdade.Location = New System.Drawing.Point(197, 71)
        Me.lblIdade.Name = "lblIdade"
        Me.lblIdade.Size = New System.Drawing.Size(83, 19)
        Me.lblIdade.TabIndex = 290
        '
        'BtnUploadEstadoCivil
        '
        Me.BtnUploadEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUploadEstadoCivil.Image = CType(resources.GetObject("BtnUploadEstadoCivil.Image"), System.Drawing.Image)
        Me.BtnUploadEstadoCivil.Location = New System.Drawing.Point(525, 130)
        Me.BtnUploadEstadoCivil.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnUploadEstadoCivil.Name = "BtnUploadEstadoCivil"
        Me.BtnUploadEstadoCivil.Size = New System.Drawing.Size(27, 27)
        Me.BtnUploadEstadoCivil.TabIndex = 264
        Me.BtnUploadEstadoCivil.UseVisualStyleBackColor = True
        '
        'BtnVerEstadoCivil
        '
        Me.BtnVerEstadoCivil.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerEstadoCivil.Image = CType(resources.GetObject("BtnVerEstadoCivil.Image"), System.Drawing.Image)
        Me.BtnVerEstadoCivil.Location = New System.Drawing.Point(499, 131)
        Me.BtnVerEstadoCivil.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnVerEstadoCivil.Name = "BtnVerEstadoCivil"
        Me.BtnVerEstadoCivil.Size = New System.Drawing.Size(27, 26)
        Me.BtnVerEstadoCivil.TabIndex = 263
        '
        'txtTelefone
        '
        Me.txtTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.Location = New System.Drawing.Point(107, 164)
        Me.txtTelefone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(112, 22)
        Me.txtTelefone.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(28, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 15)
        Me.Label12.TabIndex = 267
        Me.Label12.Text = "Telefone :"
        '
        'txtCelular
        '
        Me.txtCelular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCelular.Location = New System.Drawing.Point(286, 165)
        Me.txtCelular.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCelular.MaxLength = 14
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Size = New System.Drawing.Size(97, 22)
        Me.txtCelular.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(228, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 268
        Me.Label11.Text = "Celular :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(104, 247)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 15)
        Me.Label14.TabIndex = 276
        Me.Label14.Text = "Libera Perícia em :"
        '
        'txtBairro
        '
        Me.txtBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(473, 165)
        Me.txtBairro.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBairro.MaxLength = 60
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(178, 22)
        Me.txtBairro.TabIndex = 17
        '
        'DatLiberaPericia
        '
        Me.DatLiberaPericia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatLiberaPericia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatLiberaPericia.Location = New System.Drawing.Point(220, 244)
        Me.DatLiberaPericia.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatLiberaPericia.Name = "DatLiberaPericia"
        Me.DatLiberaPericia.Size = New System.Drawing.Size(94, 22)
        Me.DatLiberaPericia.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(418, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 270
        Me.Label10.Text = "Bairro ::"
        '
        'DatNascimento
        '
        Me.DatNascimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatNascimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatNascimento.Location = New System.Drawing.Point(107, 69)
        Me.DatNascimento.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatNascimento.Name = "DatNascimento"
        Me.DatNascimento.Size = New System.Drawing.Size(94, 22)
        Me.DatNascimento.TabIndex = 7
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(107, 195)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(423, 22)
        Me.txtEmail.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(28, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 15)
        Me.Label13.TabIndex = 272
        Me.Label13.Text = "Email :"
        '
        'tabAcesso
        '
        Me.tabAcesso.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tabAcesso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabAcesso.Controls.Add(Me.lblValidadeSenha)
        Me.tabAcesso.Controls.Add(Me.DatValidadeSenha)
        Me.tabAcesso.Controls.Add(Me.BtnReplicarBiometrias)
        Me.tabAcesso.Controls.Add(Me.BtnExcluirTodasBiometrias)
        Me.tabAcesso.Controls.Add(Me.lblBiometrias)
        Me.tabAcesso.Controls.Add(Me.grdIdentifica)
        Me.tabAcesso.Controls.Add(Me.GroupBox2)
        Me.tabAcesso.Controls.Add(Me.Panel5)
        Me.tabAcesso.Controls.Add(Me.Label22)
        Me.tabAcesso.Controls.Add(Me.CmbRegistroSolsalia)
        Me.tabAcesso.Controls.Add(Me.BtnBiometria)
        Me.tabAcesso.Controls.Add(Me.Panel4)
        Me.tabAcesso.ForeColor = System.Drawing.Color.Maroon
        Me.tabAcesso.Location = New System.Drawing.Point(4, 21)
        Me.tabAcesso.Name = "tabAcesso"
        Me.tabAcesso.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcesso.Size = New System.Drawing.Size(836, 344)
        Me.tabAcesso.TabIndex = 1
        Me.tabAcesso.Text = "Acesso SolsaLia"
        '
        'lblValidadeSenha
        '
        Me.lblValidadeSenha.AutoSize = True
        Me.lblValidadeSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidadeSenha.Location = New System.Drawing.Point(295, 26)
        Me.lblValidadeSenha.Name = "lblValidadeSenha"
        Me.lblValidadeSenha.Size = New System.Drawing.Size(58, 15)
        Me.lblValidadeSenha.TabIndex = 323
        Me.lblValidadeSenha.Text = "Validade:"
        '
        'DatValidadeSenha
        '
        Me.DatValidadeSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatValidadeSenha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatValidadeSenha.Location = New System.Drawing.Point(357, 23)
        Me.DatValidadeSenha.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatValidadeSenha.Name = "DatValidadeSenha"
        Me.DatValidadeSenha.Size = New System.Drawing.Size(94, 22)
        Me.DatValidadeSenha.TabIndex = 322
        '
        'BtnReplicarBiometrias
        '
        Me.BtnReplicarBiometrias.BackColor = System.Drawing.Color.LightYellow
        Me.BtnReplicarBiometrias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReplicarBiometrias.Location = New System.Drawing.Point(594, 312)
        Me.BtnReplicarBiometrias.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnReplicarBiometrias.Name = "BtnReplicarBiometrias"
        Me.BtnReplicarBiometrias.Size = New System.Drawing.Size(128, 25)
        Me.BtnReplicarBiometrias.TabIndex = 321
        Me.BtnReplicarBiometrias.Text = "Replicar"
        Me.BtnReplicarBiometrias.UseVisualStyleBackColor = False
        '
        'BtnExcluirTodasBiometrias
        '
        Me.BtnExcluirTodasBiometrias.BackColor = System.Drawing.Color.LightYellow
        Me.BtnExcluirTodasBiometrias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExcluirTodasBiometrias.Location = New System.Drawing.Point(460, 312)
        Me.BtnExcluirTodasBiometrias.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnExcluirTodasBiometrias.Name = "BtnExcluirTodasBiometrias"
        Me.BtnExcluirTodasBiometrias.Size = New System.Drawing.Size(128, 25)
        Me.BtnExcluirTodasBiometrias.TabIndex = 320
        Me.BtnExcluirTodasBiometrias.Text = "Excluir Todas"
        Me.BtnExcluirTodasBiometrias.UseVisualStyleBackColor = False
        '
        'lblBiometrias
        '
        Me.lblBiometrias.AutoSize = True
        Me.lblBiometrias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBiometrias.Location = New System.Drawing.Point(475, 47)
        Me.lblBiometrias.Name = "lblBiometrias"
        Me.lblBiometrias.Size = New System.Drawing.Size(130, 15)
        Me.lblBiometrias.TabIndex = 319
        Me.lblBiometrias.Text = "Biometrias existentes :"
        '
        'grdIdentifica
        '
        Me.grdIdentifica.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grdIdentifica.AllowUserToAddRows = False
        Me.grdIdentifica.AllowUserToDeleteRows = False
        Me.grdIdentifica.AllowUserToResizeColumns = False
        Me.grdIdentifica.AllowUserToResizeRows = False
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Maroon
        Me.grdIdentifica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdIdentifica.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdIdentifica.BackgroundColor = System.Drawing.Color.White
        Me.grdIdentifica.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdIdentifica.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.grdIdentifica.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIdentifica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdIdentifica.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIdentifica.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdIdentifica.DefaultCellStyle = DataGridViewCellStyle13
        Me.grdIdentifica.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdIdentifica.EnableHeadersVisualStyles = False
        Me.grdIdentifica.GridColor = System.Drawing.Color.Maroon
        Me.grdIdentifica.Location = New System.Drawing.Point(460, 63)
        Me.grdIdentifica.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdIdentifica.MultiSelect = False
        Me.grdIdentifica.Name = "grdIdentifica"
        Me.grdIdentifica.ReadOnly = True
        Me.grdIdentifica.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdIdentifica.RowTemplate.Height = 24
        Me.grdIdentifica.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIdentifica.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdIdentifica.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdIdentifica.ShowCellErrors = False
        Me.grdIdentifica.ShowCellToolTips = False
        Me.grdIdentifica.ShowEditingIcon = False
        Me.grdIdentifica.ShowRowErrors = False
        Me.grdIdentifica.Size = New System.Drawing.Size(359, 242)
        Me.grdIdentifica.TabIndex = 318
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(15, 236)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(436, 101)
        Me.GroupBox2.TabIndex = 317
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Status Leitor Biométrico"
        '
        'ListBox1
        '
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(9, 17)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(408, 76)
        Me.ListBox1.TabIndex = 8
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.BtnConsultaBiometria)
        Me.Panel5.Controls.Add(Me.GrpBiometria)
        Me.Panel5.Controls.Add(Me.grpSenha)
        Me.Panel5.Controls.Add(Me.grpSenhaConfirmacao)
        Me.Panel5.Controls.Add(Me.BtnSalvarBiometria)
        Me.Panel5.Location = New System.Drawing.Point(15, 63)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(436, 168)
        Me.Panel5.TabIndex = 315
        '
        'BtnConsultaBiometria
        '
        Me.BtnConsultaBiometria.BackColor = System.Drawing.Color.LightYellow
        Me.BtnConsultaBiometria.Enabled = False
        Me.BtnConsultaBiometria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnConsultaBiometria.Location = New System.Drawing.Point(352, 15)
        Me.BtnConsultaBiometria.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnConsultaBiometria.Name = "BtnConsultaBiometria"
        Me.BtnConsultaBiometria.Size = New System.Drawing.Size(63, 65)
        Me.BtnConsultaBiometria.TabIndex = 313
        Me.BtnConsultaBiometria.Text = "Consultar Biometria"
        Me.BtnConsultaBiometria.UseVisualStyleBackColor = False
        '
        'GrpBiometria
        '
        Me.GrpBiometria.BackColor = System.Drawing.Color.Maroon
        Me.GrpBiometria.Controls.Add(Me.lblSenha)
        Me.GrpBiometria.Controls.Add(Me.picMain)
        Me.GrpBiometria.Controls.Add(Me.lblSituacao)
        Me.GrpBiometria.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBiometria.ForeColor = System.Drawing.Color.White
        Me.GrpBiometria.Location = New System.Drawing.Point(254, 18)
        Me.GrpBiometria.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpBiometria.Name = "GrpBiometria"
        Me.GrpBiometria.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpBiometria.Size = New System.Drawing.Size(92, 136)
        Me.GrpBiometria.TabIndex = 29
        Me.GrpBiometria.TabStop = False
        Me.GrpBiometria.Text = "Leitor Biométrico"
        '
        'lblSenha
        '
        Me.lblSenha.BackColor = System.Drawing.Color.Yellow
        Me.lblSenha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.ForeColor = System.Drawing.Color.Black
        Me.lblSenha.Location = New System.Drawing.Point(11, 22)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(68, 96)
        Me.lblSenha.TabIndex = 27
        Me.lblSenha.Text = "Biomatrial desativada. Utilizando senha."
        Me.lblSenha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picMain
        '
        Me.picMain.BackColor = System.Drawing.SystemColors.Control
        Me.picMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMain.Image = CType(resources.GetObject("picMain.Image"), System.Drawing.Image)
        Me.picMain.Location = New System.Drawing.Point(7, 16)
        Me.picMain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(75, 101)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMain.TabIndex = 26
        Me.picMain.TabStop = False
        '
        'lblSituacao
        '
        Me.lblSituacao.Location = New System.Drawing.Point(5, 119)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(84, 15)
        Me.lblSituacao.TabIndex = 25
        Me.lblSituacao.Text = "Conexão"
        Me.lblSituacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpSenha
        '
        Me.grpSenha.BackColor = System.Drawing.Color.Aquamarine
        Me.grpSenha.Controls.Add(Me.btnValidaSenha)
        Me.grpSenha.Controls.Add(Me.mskSenha)
        Me.grpSenha.Location = New System.Drawing.Point(20, 18)
        Me.grpSenha.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenha.Name = "grpSenha"
        Me.grpSenha.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenha.Size = New System.Drawing.Size(200, 49)
        Me.grpSenha.TabIndex = 312
        Me.grpSenha.TabStop = False
        Me.grpSenha.Text = "Senha"
        '
        'btnValidaSenha
        '
        Me.btnValidaSenha.BackColor = System.Drawing.Color.Transparent
        Me.btnValidaSenha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidaSenha.Image = CType(resources.GetObject("btnValidaSenha.Image"), System.Drawing.Image)
        Me.btnValidaSenha.Location = New System.Drawing.Point(135, 0)
        Me.btnValidaSenha.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnValidaSenha.Name = "btnValidaSenha"
        Me.btnValidaSenha.Size = New System.Drawing.Size(59, 49)
        Me.btnValidaSenha.TabIndex = 9
        Me.btnValidaSenha.UseVisualStyleBackColor = False
        '
        'mskSenha
        '
        Me.mskSenha.Location = New System.Drawing.Point(17, 20)
        Me.mskSenha.Name = "mskSenha"
        Me.mskSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mskSenha.Size = New System.Drawing.Size(115, 20)
        Me.mskSenha.TabIndex = 7
        '
        'grpSenhaConfirmacao
        '
        Me.grpSenhaConfirmacao.BackColor = System.Drawing.Color.Gold
        Me.grpSenhaConfirmacao.Controls.Add(Me.btnValidaSenhaConfirmacao)
        Me.grpSenhaConfirmacao.Controls.Add(Me.mskSenhaConfirmacao)
        Me.grpSenhaConfirmacao.Location = New System.Drawing.Point(20, 86)
        Me.grpSenhaConfirmacao.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenhaConfirmacao.Name = "grpSenhaConfirmacao"
        Me.grpSenhaConfirmacao.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenhaConfirmacao.Size = New System.Drawing.Size(200, 49)
        Me.grpSenhaConfirmacao.TabIndex = 311
        Me.grpSenhaConfirmacao.TabStop = False
        Me.grpSenhaConfirmacao.Text = "Confirmação de Senha "
        '
        'btnValidaSenhaConfirmacao
        '
        Me.btnValidaSenhaConfirmacao.BackColor = System.Drawing.Color.Transparent
        Me.btnValidaSenhaConfirmacao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidaSenhaConfirmacao.Image = CType(resources.GetObject("btnValidaSenhaConfirmacao.Image"), System.Drawing.Image)
        Me.btnValidaSenhaConfirmacao.Location = New System.Drawing.Point(135, 0)
        Me.btnValidaSenhaConfirmacao.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnValidaSenhaConfirmacao.Name = "btnValidaSenhaConfirmacao"
        Me.btnValidaSenhaConfirmacao.Size = New System.Drawing.Size(59, 47)
        Me.btnValidaSenhaConfirmacao.TabIndex = 9
        Me.btnValidaSenhaConfirmacao.UseVisualStyleBackColor = False
        '
        'mskSenhaConfirmacao
        '
        Me.mskSenhaConfirmacao.Location = New System.Drawing.Point(17, 20)
        Me.mskSenhaConfirmacao.Name = "mskSenhaConfirmacao"
        Me.mskSenhaConfirmacao.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mskSenhaConfirmacao.Size = New System.Drawing.Size(115, 20)
        Me.mskSenhaConfirmacao.TabIndex = 7
        '
        'BtnSalvarBiometria
        '
        Me.BtnSalvarBiometria.BackColor = System.Drawing.Color.LightYellow
        Me.BtnSalvarBiometria.Enabled = False
        Me.BtnSalvarBiometria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSalvarBiometria.Location = New System.Drawing.Point(352, 87)
        Me.BtnSalvarBiometria.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSalvarBiometria.Name = "BtnSalvarBiometria"
        Me.BtnSalvarBiometria.Size = New System.Drawing.Size(63, 65)
        Me.BtnSalvarBiometria.TabIndex = 309
        Me.BtnSalvarBiometria.Text = "Salvar Nova Biometria"
        Me.BtnSalvarBiometria.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(175, 15)
        Me.Label22.TabIndex = 313
        Me.Label22.Text = "Registro de Atendimentos por :"
        '
        'CmbRegistroSolsalia
        '
        Me.CmbRegistroSolsalia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRegistroSolsalia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbRegistroSolsalia.FormattingEnabled = True
        Me.CmbRegistroSolsalia.Items.AddRange(New Object() {"Biometria", "Senha"})
        Me.CmbRegistroSolsalia.Location = New System.Drawing.Point(193, 21)
        Me.CmbRegistroSolsalia.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbRegistroSolsalia.Name = "CmbRegistroSolsalia"
        Me.CmbRegistroSolsalia.Size = New System.Drawing.Size(93, 24)
        Me.CmbRegistroSolsalia.TabIndex = 314
        '
        'BtnBiometria
        '
        Me.BtnBiometria.BackColor = System.Drawing.Color.LightYellow
        Me.BtnBiometria.Enabled = False
        Me.BtnBiometria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBiometria.Location = New System.Drawing.Point(460, 14)
        Me.BtnBiometria.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnBiometria.Name = "BtnBiometria"
        Me.BtnBiometria.Size = New System.Drawing.Size(128, 25)
        Me.BtnBiometria.TabIndex = 308
        Me.BtnBiometria.Text = "BIOMETRIA EXTERNA"
        Me.BtnBiometria.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(631, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(188, 258)
        Me.Panel4.TabIndex = 295
        '
        'TabDependentes
        '
        Me.TabDependentes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabDependentes.Controls.Add(Me.BtnSalvarDependente)
        Me.TabDependentes.Controls.Add(Me.GrdDependentes)
        Me.TabDependentes.ForeColor = System.Drawing.Color.Maroon
        Me.TabDependentes.Location = New System.Drawing.Point(4, 21)
        Me.TabDependentes.Name = "TabDependentes"
        Me.TabDependentes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDependentes.Size = New System.Drawing.Size(836, 344)
        Me.TabDependentes.TabIndex = 2
        Me.TabDependentes.Text = "Dependentes"
        '
        'BtnSalvarDependente
        '
        Me.BtnSalvarDependente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnSalvarDependente.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSalvarDependente.ForeColor = System.Drawing.Color.Maroon
        Me.BtnSalvarDependente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSalvarDependente.Location = New System.Drawing.Point(610, 253)
        Me.BtnSalvarDependente.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSalvarDependente.Name = "BtnSalvarDependente"
        Me.BtnSalvarDependente.Size = New System.Drawing.Size(143, 38)
        Me.BtnSalvarDependente.TabIndex = 338
        Me.BtnSalvarDependente.Text = "Inserir Novo Dependente"
        Me.BtnSalvarDependente.UseVisualStyleBackColor = False
        '
        'GrdDependentes
        '
        Me.GrdDependentes.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.GrdDependentes.AllowUserToAddRows = False
        Me.GrdDependentes.AllowUserToDeleteRows = False
        Me.GrdDependentes.AllowUserToResizeColumns = False
        Me.GrdDependentes.AllowUserToResizeRows = False
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GrdDependentes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GrdDependentes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GrdDependentes.BackgroundColor = System.Drawing.Color.White
        Me.GrdDependentes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrdDependentes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.GrdDependentes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdDependentes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GrdDependentes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdDependentes.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdDependentes.DefaultCellStyle = DataGridViewCellStyle16
        Me.GrdDependentes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.GrdDependentes.EnableHeadersVisualStyles = False
        Me.GrdDependentes.GridColor = System.Drawing.Color.Maroon
        Me.GrdDependentes.Location = New System.Drawing.Point(29, 19)
        Me.GrdDependentes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrdDependentes.MultiSelect = False
        Me.GrdDependentes.Name = "GrdDependentes"
        Me.GrdDependentes.ReadOnly = True
        Me.GrdDependentes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdDependentes.RowTemplate.Height = 24
        Me.GrdDependentes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdDependentes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrdDependentes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdDependentes.ShowCellErrors = False
        Me.GrdDependentes.ShowCellToolTips = False
        Me.GrdDependentes.ShowEditingIcon = False
        Me.GrdDependentes.ShowRowErrors = False
        Me.GrdDependentes.Size = New System.Drawing.Size(724, 217)
        Me.GrdDependentes.TabIndex = 319
        '
        'TabProventos
        '
        Me.TabProventos.Controls.Add(Me.GrdProventos)
        Me.TabProventos.Controls.Add(Me.BtnFichaFuncional)
        Me.TabProventos.Controls.Add(Me.GrdTransparencia)
        Me.TabProventos.ForeColor = System.Drawing.Color.Maroon
        Me.TabProventos.Location = New System.Drawing.Point(4, 21)
        Me.TabProventos.Margin = New System.Windows.Forms.Padding(2)
        Me.TabProventos.Name = "TabProventos"
        Me.TabProventos.Padding = New System.Windows.Forms.Padding(2)
        Me.TabProventos.Size = New System.Drawing.Size(836, 344)
        Me.TabProventos.TabIndex = 3
        Me.TabProventos.Text = "Proventos"
        Me.TabProventos.UseVisualStyleBackColor = True
        '
        'GrdProventos
        '
        Me.GrdProventos.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.GrdProventos.AllowUserToAddRows = False
        Me.GrdProventos.AllowUserToDeleteRows = False
        Me.GrdProventos.AllowUserToResizeColumns = False
        Me.GrdProventos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GrdProventos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdProventos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GrdProventos.BackgroundColor = System.Drawing.Color.White
        Me.GrdProventos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrdProventos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.GrdProventos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdProventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GrdProventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdProventos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdProventos.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrdProventos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.GrdProventos.EnableHeadersVisualStyles = False
        Me.GrdProventos.GridColor = System.Drawing.Color.Maroon
        Me.GrdProventos.Location = New System.Drawing.Point(16, 89)
        Me.GrdProventos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrdProventos.MultiSelect = False
        Me.GrdProventos.Name = "GrdProventos"
        Me.GrdProventos.ReadOnly = True
        Me.GrdProventos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdProventos.RowTemplate.Height = 24
        Me.GrdProventos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdProventos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrdProventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdProventos.ShowCellErrors = False
        Me.GrdProventos.ShowCellToolTips = False
        Me.GrdProventos.ShowEditingIcon = False
        Me.GrdProventos.ShowRowErrors = False
        Me.GrdProventos.Size = New System.Drawing.Size(496, 238)
        Me.GrdProventos.TabIndex = 340
        '
        'BtnFichaFuncional
        '
        Me.BtnFichaFuncional.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BtnFichaFuncional.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFichaFuncional.ForeColor = System.Drawing.Color.Maroon
        Me.BtnFichaFuncional.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFichaFuncional.Location = New System.Drawing.Point(725, 132)
        Me.BtnFichaFuncional.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnFichaFuncional.Name = "BtnFichaFuncional"
        Me.BtnFichaFuncional.Size = New System.Drawing.Size(94, 38)
        Me.BtnFichaFuncional.TabIndex = 339
        Me.BtnFichaFuncional.Text = "Ficha Funcional"
        Me.BtnFichaFuncional.UseVisualStyleBackColor = False
        '
        'GrdTransparencia
        '
        Me.GrdTransparencia.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.GrdTransparencia.AllowUserToAddRows = False
        Me.GrdTransparencia.AllowUserToDeleteRows = False
        Me.GrdTransparencia.AllowUserToResizeColumns = False
        Me.GrdTransparencia.AllowUserToResizeRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GrdTransparencia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GrdTransparencia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GrdTransparencia.BackgroundColor = System.Drawing.Color.White
        Me.GrdTransparencia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrdTransparencia.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.GrdTransparencia.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdTransparencia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GrdTransparencia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdTransparencia.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdTransparencia.DefaultCellStyle = DataGridViewCellStyle6
        Me.GrdTransparencia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.GrdTransparencia.EnableHeadersVisualStyles = False
        Me.GrdTransparencia.GridColor = System.Drawing.Color.Maroon
        Me.GrdTransparencia.Location = New System.Drawing.Point(16, 19)
        Me.GrdTransparencia.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrdTransparencia.MultiSelect = False
        Me.GrdTransparencia.Name = "GrdTransparencia"
        Me.GrdTransparencia.ReadOnly = True
        Me.GrdTransparencia.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdTransparencia.RowTemplate.Height = 24
        Me.GrdTransparencia.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdTransparencia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrdTransparencia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdTransparencia.ShowCellErrors = False
        Me.GrdTransparencia.ShowCellToolTips = False
        Me.GrdTransparencia.ShowEditingIcon = False
        Me.GrdTransparencia.ShowRowErrors = False
        Me.GrdTransparencia.Size = New System.Drawing.Size(803, 57)
        Me.GrdTransparencia.TabIndex = 320
        '
        'lblDataCadastro
        '
        Me.lblDataCadastro.AutoSize = True
        Me.lblDataCadastro.BackColor = System.Drawing.Color.Khaki
        Me.lblDataCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataCadastro.Location = New System.Drawing.Point(82, 397)
        Me.lblDataCadastro.Name = "lblDataCadastro"
        Me.lblDataCadastro.Size = New System.Drawing.Size(571, 15)
        Me.lblDataCadastro.TabIndex = 306
        Me.lblDataCadastro.Text = Global.Microsoft.VisualBasic.ChrW(9) & "Data do cadastro: 06/03/2014 ==> última atualização: 16/01/2024, última VERIFICAÇ" &
    "ÃO em: 10/01/2024"
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.Image = CType(resources.GetObject("btnPesquisar.Image"), System.Drawing.Image)
        Me.btnPesquisar.Location = New System.Drawing.Point(703, 18)
        Me.btnPesquisar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(33, 75)
        Me.btnPesquisar.TabIndex = 297
        Me.btnPesquisar.UseVisualStyleBackColor = True
        '
        'grdContribuintes
        '
        Me.grdContribuintes.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grdContribuintes.AllowUserToAddRows = False
        Me.grdContribuintes.AllowUserToDeleteRows = False
        Me.grdContribuintes.AllowUserToResizeColumns = False
        Me.grdContribuintes.AllowUserToResizeRows = False
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Maroon
        Me.grdContribuintes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdContribuintes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdContribuintes.BackgroundColor = System.Drawing.Color.White
        Me.grdContribuintes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdContribuintes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.grdContribuintes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContribuintes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdContribuintes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdContribuintes.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContribuintes.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdContribuintes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdContribuintes.EnableHeadersVisualStyles = False
        Me.grdContribuintes.GridColor = System.Drawing.Color.Maroon
        Me.grdContribuintes.Location = New System.Drawing.Point(28, 98)
        Me.grdContribuintes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdContribuintes.MultiSelect = False
        Me.grdContribuintes.Name = "grdContribuintes"
        Me.grdContribuintes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdContribuintes.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdContribuintes.RowTemplate.Height = 24
        Me.grdContribuintes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContribuintes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdContribuintes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContribuintes.ShowCellErrors = False
        Me.grdContribuintes.ShowCellToolTips = False
        Me.grdContribuintes.ShowEditingIcon = False
        Me.grdContribuintes.ShowRowErrors = False
        Me.grdContribuintes.Size = New System.Drawing.Size(782, 328)
        Me.grdContribuintes.TabIndex = 214
        Me.grdContribuintes.Visible = False
        '
        'BtnHistoricoCarteirinhas
        '
        Me.BtnHistoricoCarteirinhas.BackColor = System.Drawing.Color.LightYellow
        Me.BtnHistoricoCarteirinhas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHistoricoCarteirinhas.Location = New System.Drawing.Point(183, 5)
        Me.BtnHistoricoCarteirinhas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnHistoricoCarteirinhas.Name = "BtnHistoricoCarteirinhas"
        Me.BtnHistoricoCarteirinhas.Size = New System.Drawing.Size(122, 37)
        Me.BtnHistoricoCarteirinhas.TabIndex = 284
        Me.BtnHistoricoCarteirinhas.Text = "Histórico Carteirinhas"
        Me.BtnHistoricoCarteirinhas.UseVisualStyleBackColor = False
        '
        'BtnSalvarRecadastramento
        '
        Me.BtnSalvarRecadastramento.BackColor = System.Drawing.Color.LightYellow
        Me.BtnSalvarRecadastramento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSalvarRecadastramento.Location = New System.Drawing.Point(2, 6)
        Me.BtnSalvarRecadastramento.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSalvarRecadastramento.Name = "BtnSalvarRecadastramento"
        Me.BtnSalvarRecadastramento.Size = New System.Drawing.Size(100, 37)
        Me.BtnSalvarRecadastramento.TabIndex = 282
        Me.BtnSalvarRecadastramento.Text = "Recadastramento"
        Me.BtnSalvarRecadastramento.UseVisualStyleBackColor = False
        '
        'AxGrFingerXCtrl1
        '
        Me.AxGrFingerXCtrl1.Enabled = True
        Me.AxGrFingerXCtrl1.Location = New System.Drawing.Point(842, 18)
        Me.AxGrFingerXCtrl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AxGrFingerXCtrl1.Name = "AxGrFingerXCtrl1"
        Me.AxGrFingerXCtrl1.OcxState = CType(resources.GetObject("AxGrFingerXCtrl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxGrFingerXCtrl1.Size = New System.Drawing.Size(32, 32)
        Me.AxGrFingerXCtrl1.TabIndex = 290
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.BtnExclui)
        Me.Panel2.Controls.Add(Me.BtnSalvar)
        Me.Panel2.Controls.Add(Me.BtnImprimir)
        Me.Panel2.Controls.Add(Me.BtnLimpar)
        Me.Panel2.Location = New System.Drawing.Point(5, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(214, 46)
        Me.Panel2.TabIndex = 293
        '
        'BtnExclui
        '
        Me.BtnExclui.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExclui.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExclui.Image = CType(resources.GetObject("BtnExclui.Image"), System.Drawing.Image)
        Me.BtnExclui.Location = New System.Drawing.Point(79, 4)
        Me.BtnExclui.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnExclui.Name = "BtnExclui"
        Me.BtnExclui.Size = New System.Drawing.Size(42, 38)
        Me.BtnExclui.TabIndex = 217
        '
        'BtnSalvar
        '
        Me.BtnSalvar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSalvar.Image = CType(resources.GetObject("BtnSalvar.Image"), System.Drawing.Image)
        Me.BtnSalvar.Location = New System.Drawing.Point(43, 4)
        Me.BtnSalvar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSalvar.Name = "BtnSalvar"
        Me.BtnSalvar.Size = New System.Drawing.Size(41, 38)
        Me.BtnSalvar.TabIndex = 216
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.Image = CType(resources.GetObject("BtnImprimir.Image"), System.Drawing.Image)
        Me.BtnImprimir.Location = New System.Drawing.Point(125, 5)
        Me.BtnImprimir.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(39, 38)
        Me.BtnImprimir.TabIndex = 86
        '
        'BtnLimpar
        '
        Me.BtnLimpar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpar.Image = CType(resources.GetObject("BtnLimpar.Image"), System.Drawing.Image)
        Me.BtnLimpar.Location = New System.Drawing.Point(8, 5)
        Me.BtnLimpar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnLimpar.Name = "BtnLimpar"
        Me.BtnLimpar.Size = New System.Drawing.Size(39, 38)
        Me.BtnLimpar.TabIndex = 48
        '
        'GrpMedico
        '
        Me.GrpMedico.BackColor = System.Drawing.SystemColors.Control
        Me.GrpMedico.Controls.Add(Me.BtnGuia)
        Me.GrpMedico.Controls.Add(Me.BtnHistoricoValidacao)
        Me.GrpMedico.Controls.Add(Me.BtnAtendimentos)
        Me.GrpMedico.Controls.Add(Me.BtnCarteirinha)
        Me.GrpMedico.Controls.Add(Me.BtnCENED)
        Me.GrpMedico.Controls.Add(Me.BtnSalvarRecadastramento)
        Me.GrpMedico.Controls.Add(Me.BtnHistoricoCarteirinhas)
        Me.GrpMedico.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpMedico.ForeColor = System.Drawing.Color.Maroon
        Me.GrpMedico.Location = New System.Drawing.Point(223, 2)
        Me.GrpMedico.Name = "GrpMedico"
        Me.GrpMedico.Size = New System.Drawing.Size(640, 45)
        Me.GrpMedico.TabIndex = 294
        Me.GrpMedico.TabStop = False
        '
        'BtnGuia
        '
        Me.BtnGuia.BackColor = System.Drawing.Color.LightYellow
        Me.BtnGuia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGuia.Location = New System.Drawing.Point(538, 4)
        Me.BtnGuia.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnGuia.Name = "BtnGuia"
        Me.BtnGuia.Size = New System.Drawing.Size(86, 37)
        Me.BtnGuia.TabIndex = 309
        Me.BtnGuia.Text = "Autorizações"
        Me.BtnGuia.UseVisualStyleBackColor = False
        '
        'BtnHistoricoValidacao
        '
        Me.BtnHistoricoValidacao.BackColor = System.Drawing.Color.LightYellow
        Me.BtnHistoricoValidacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHistoricoValidacao.Location = New System.Drawing.Point(453, 5)
        Me.BtnHistoricoValidacao.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnHistoricoValidacao.Name = "BtnHistoricoValidacao"
        Me.BtnHistoricoValidacao.Size = New System.Drawing.Size(81, 37)
        Me.BtnHistoricoValidacao.TabIndex = 308
        Me.BtnHistoricoValidacao.Text = "Validações Atendimento"
        Me.BtnHistoricoValidacao.UseVisualStyleBackColor = False
        '
        'BtnAtendimentos
        '
        Me.BtnAtendimentos.BackColor = System.Drawing.Color.LightYellow
        Me.BtnAtendimentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAtendimentos.Location = New System.Drawing.Point(367, 5)
        Me.BtnAtendimentos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAtendimentos.Name = "BtnAtendimentos"
        Me.BtnAtendimentos.Size = New System.Drawing.Size(81, 37)
        Me.BtnAtendimentos.TabIndex = 286
        Me.BtnAtendimentos.Text = "Atendimentos"
        Me.BtnAtendimentos.UseVisualStyleBackColor = False
        '
        'BtnCarteirinha
        '
        Me.BtnCarteirinha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCarteirinha.Image = CType(resources.GetObject("BtnCarteirinha.Image"), System.Drawing.Image)
        Me.BtnCarteirinha.Location = New System.Drawing.Point(109, 5)
        Me.BtnCarteirinha.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCarteirinha.Name = "BtnCarteirinha"
        Me.BtnCarteirinha.Size = New System.Drawing.Size(68, 38)
        Me.BtnCarteirinha.TabIndex = 307
        '
        'BtnCENED
        '
        Me.BtnCENED.BackColor = System.Drawing.Color.LightYellow
        Me.BtnCENED.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCENED.Location = New System.Drawing.Point(311, 5)
        Me.BtnCENED.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCENED.Name = "BtnCENED"
        Me.BtnCENED.Size = New System.Drawing.Size(50, 37)
        Me.BtnCENED.TabIndex = 285
        Me.BtnCENED.Text = "CENED"
        Me.BtnCENED.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnExcluir
        '
        Me.btnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExcluir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.Location = New System.Drawing.Point(89, 2)
        Me.btnExcluir.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(42, 38)
        Me.btnExcluir.TabIndex = 292
        '
        'btnGravar
        '
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.Location = New System.Drawing.Point(53, 2)
        Me.btnGravar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(41, 38)
        Me.btnGravar.TabIndex = 291
        '
        'FormContribuinte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ClientSize = New System.Drawing.Size(869, 546)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.GrpMedico)
        Me.Controls.Add(Me.AxGrFingerXCtrl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormContribuinte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Contribuinte"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picPessoa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabCadastro.ResumeLayout(False)
        Me.tabCadastro.PerformLayout()
        CType(Me.PicCelular, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAcesso.ResumeLayout(False)
        Me.tabAcesso.PerformLayout()
        CType(Me.grdIdentifica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GrpBiometria.ResumeLayout(False)
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSenha.ResumeLayout(False)
        Me.grpSenha.PerformLayout()
        Me.grpSenhaConfirmacao.ResumeLayout(False)
        Me.grpSenhaConfirmacao.PerformLayout()
        Me.TabDependentes.ResumeLayout(False)
        CType(Me.GrdDependentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProventos.ResumeLayout(False)
        CType(Me.GrdProventos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdTransparencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdContribuintes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxGrFingerXCtrl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GrpMedico.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
