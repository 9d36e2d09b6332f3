Partial Class FormAtendimento
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAtendimento))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.rtbApoio = New System.Windows.Forms.RichTextBox()
        Me.GrpBiometria = New System.Windows.Forms.GroupBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.picMain = New System.Windows.Forms.PictureBox()
        Me.lblSituacao = New System.Windows.Forms.Label()
        Me.grdIdentifica = New System.Windows.Forms.DataGridView()
        Me.GrpResponsavel = New System.Windows.Forms.GroupBox()
        Me.ViewResponsavel = New System.Windows.Forms.DataGridView()
        Me.GrpUpload = New System.Windows.Forms.GroupBox()
        Me.txtArquivoDespesas = New System.Windows.Forms.TextBox()
        Me.PicBuscarArquivo = New System.Windows.Forms.PictureBox()
        Me.mskSenha = New System.Windows.Forms.MaskedTextBox()
        Me.grpSenha = New System.Windows.Forms.GroupBox()
        Me.btnValidaSenha = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GrpMedico = New System.Windows.Forms.GroupBox()
        Me.cmbMedico = New System.Windows.Forms.ComboBox()
        Me.BtnAlerta = New System.Windows.Forms.Button()
        Me.btnConsultarSessoes = New System.Windows.Forms.Button()
        Me.AxGrFingerXCtrl1 = New AxGrFingerXLib.AxGrFingerXCtrl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GrpFechamentoHospitalar = New System.Windows.Forms.GroupBox()
        Me.GrpOPME = New System.Windows.Forms.GroupBox()
        Me.RtbOPME = New System.Windows.Forms.RichTextBox()
        Me.BtnDespesas = New System.Windows.Forms.Button()
        Me.DatAlta = New System.Windows.Forms.DateTimePicker()
        Me.DatBaixa = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbMedicoAnestesista = New System.Windows.Forms.ComboBox()
        Me.cmbMedicoAux2 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbMedicoAux1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbMedicoP2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbMedicoP1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicPrescricao = New System.Windows.Forms.PictureBox()
        Me.PicNFSe = New System.Windows.Forms.PictureBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.mskTotal = New System.Windows.Forms.MaskedTextBox()
        Me.PicNFSeVerde = New System.Windows.Forms.PictureBox()
        Me.PicPrescricaoVerde = New System.Windows.Forms.PictureBox()
        Me.GrpGuia = New System.Windows.Forms.GroupBox()
        Me.LblDataGuia = New System.Windows.Forms.Label()
        Me.LblGuia = New System.Windows.Forms.Label()
        Me.PicAutorizacao = New System.Windows.Forms.PictureBox()
        Me.GrpSenhaGerencial = New System.Windows.Forms.GroupBox()
        Me.BtnSenhaGerencial = New System.Windows.Forms.Button()
        Me.MskSenhaGerencial = New System.Windows.Forms.MaskedTextBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.LogList = New System.Windows.Forms.ListBox()
        Me.grpStatus = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.lblPessoa = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnWhats = New System.Windows.Forms.Button()
        Me.BtnAutorizacao = New System.Windows.Forms.Button()
        Me.BtnCorrigir = New System.Windows.Forms.Button()
        Me.BtnQrCode = New System.Windows.Forms.Button()
        Me.BtnSMS = New System.Windows.Forms.Button()
        Me.BtnExcluir = New System.Windows.Forms.Button()
        Me.BtnImprimir = New System.Windows.Forms.Button()
        Me.BtnNaoCompareceu = New System.Windows.Forms.Button()
        Me.BtnGravar = New System.Windows.Forms.Button()
        Me.BtnLimpar = New System.Windows.Forms.Button()
        Me.grdContribuintes = New System.Windows.Forms.DataGridView()
        Me.lblMatricula = New System.Windows.Forms.Label()
        Me.grpIdentificação = New System.Windows.Forms.GroupBox()
        Me.grpEstatistica = New System.Windows.Forms.GroupBox()
        Me.btnMatricula = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CmbMatricula = New System.Windows.Forms.ComboBox()
        Me.rtbPessoa = New System.Windows.Forms.RichTextBox()
        Me.PicPessoa = New System.Windows.Forms.PictureBox()
        Me.TabAtendimento = New System.Windows.Forms.TabControl()
        Me.TabOdontologico = New System.Windows.Forms.TabPage()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.lbl38 = New System.Windows.Forms.Label()
        Me.lbl48 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Lbl74 = New System.Windows.Forms.Label()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.Lbl81 = New System.Windows.Forms.Label()
        Me.LBL84 = New System.Windows.Forms.Label()
        Me.Lbl83 = New System.Windows.Forms.Label()
        Me.Lbl82 = New System.Windows.Forms.Label()
        Me.Lbl85 = New System.Windows.Forms.Label()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.Lbl65 = New System.Windows.Forms.Label()
        Me.Lbl64 = New System.Windows.Forms.Label()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.Lbl62 = New System.Windows.Forms.Label()
        Me.Lbl61 = New System.Windows.Forms.Label()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.lb53 = New System.Windows.Forms.Label()
        Me.lbl52 = New System.Windows.Forms.Label()
        Me.lbl47 = New System.Windows.Forms.Label()
        Me.lbl46 = New System.Windows.Forms.Label()
        Me.lbl45 = New System.Windows.Forms.Label()
        Me.lbl44 = New System.Windows.Forms.Label()
        Me.lbl43 = New System.Windows.Forms.Label()
        Me.lbl42 = New System.Windows.Forms.Label()
        Me.lbl41 = New System.Windows.Forms.Label()
        Me.lbl31 = New System.Windows.Forms.Label()
        Me.lbl32 = New System.Windows.Forms.Label()
        Me.lbl33 = New System.Windows.Forms.Label()
        Me.lbl34 = New System.Windows.Forms.Label()
        Me.lbl35 = New System.Windows.Forms.Label()
        Me.lbl36 = New System.Windows.Forms.Label()
        Me.lbl37 = New System.Windows.Forms.Label()
        Me.lbl54 = New System.Windows.Forms.Label()
        Me.lbl55 = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.MskValorOdontologico = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbProcedimentosOdontologicos = New System.Windows.Forms.ComboBox()
        Me.MskDente = New System.Windows.Forms.MaskedTextBox()
        Me.LblDente = New System.Windows.Forms.Label()
        Me.PicArcadaDentaria = New System.Windows.Forms.PictureBox()
        Me.TabHospitalar = New System.Windows.Forms.TabPage()
        Me.DrgProcedimentos = New System.Windows.Forms.DataGridView()
        Me.TabPrincipal = New System.Windows.Forms.TabPage()
        Me.GrpGridServicos = New System.Windows.Forms.GroupBox()
        Me.DrgServicosAtendimento = New System.Windows.Forms.DataGridView()
        Me.GrpServicoInformado = New System.Windows.Forms.GroupBox()
        Me.BtnImportarDespesas = New System.Windows.Forms.Button()
        Me.TxtCBHPM_auxiliar = New System.Windows.Forms.TextBox()
        Me.MskValorServico = New System.Windows.Forms.MaskedTextBox()
        Me.BtnAdicionarServico = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnPesquisarServico = New System.Windows.Forms.Button()
        Me.TxtServico = New System.Windows.Forms.TextBox()
        Me.GrpServicoCombo = New System.Windows.Forms.GroupBox()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.chkRegistraSomenteExames = New System.Windows.Forms.CheckBox()
        Me.mskValor = New System.Windows.Forms.MaskedTextBox()
        Me.cmbProcedimento = New System.Windows.Forms.ComboBox()
        Me.TabExamesVinculados = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MskTotalExamesVinculados = New System.Windows.Forms.MaskedTextBox()
        Me.DrgExamesVinculados = New System.Windows.Forms.DataGridView()
        Me.DatAtendimento = New System.Windows.Forms.DateTimePicker()
        Me.LblDataAtendimento = New System.Windows.Forms.Label()
        Me.PicPrestador = New System.Windows.Forms.PictureBox()
        Me.PanAvaliacao = New System.Windows.Forms.Panel()
        Me.PicEstrelaCheia5 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaCheia4 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaCheia3 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaCheia2 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaCheia1 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaVazia5 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaVazia4 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaVazia3 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaVazia2 = New System.Windows.Forms.PictureBox()
        Me.PicEstrelaVazia1 = New System.Windows.Forms.PictureBox()
        Me.GrpBiometria.SuspendLayout()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIdentifica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpResponsavel.SuspendLayout()
        CType(Me.ViewResponsavel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpUpload.SuspendLayout()
        CType(Me.PicBuscarArquivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSenha.SuspendLayout()
        Me.GrpMedico.SuspendLayout()
        CType(Me.AxGrFingerXCtrl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFechamentoHospitalar.SuspendLayout()
        Me.GrpOPME.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPrescricao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNFSe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNFSeVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrescricaoVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGuia.SuspendLayout()
        CType(Me.PicAutorizacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSenhaGerencial.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdContribuintes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIdentificação.SuspendLayout()
        Me.grpEstatistica.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PicPessoa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAtendimento.SuspendLayout()
        Me.TabOdontologico.SuspendLayout()
        CType(Me.PicArcadaDentaria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHospitalar.SuspendLayout()
        CType(Me.DrgProcedimentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPrincipal.SuspendLayout()
        Me.GrpGridServicos.SuspendLayout()
        CType(Me.DrgServicosAtendimento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpServicoInformado.SuspendLayout()
        Me.GrpServicoCombo.SuspendLayout()
        Me.TabExamesVinculados.SuspendLayout()
        CType(Me.DrgExamesVinculados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrestador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanAvaliacao.SuspendLayout()
        CType(Me.PicEstrelaCheia5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaCheia4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaCheia3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaCheia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaCheia1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaVazia5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaVazia4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaVazia3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaVazia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstrelaVazia1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtbApoio
        '
        Me.rtbApoio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rtbApoio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbApoio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbApoio.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.rtbApoio.Location = New System.Drawing.Point(125, 11)
        Me.rtbApoio.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rtbApoio.Name = "rtbApoio"
        Me.rtbApoio.Size = New System.Drawing.Size(600, 81)
        Me.rtbApoio.TabIndex = 23
        Me.rtbApoio.Text = ""
        '
        'GrpBiometria
        '
        Me.GrpBiometria.BackColor = System.Drawing.Color.Maroon
        Me.GrpBiometria.Controls.Add(Me.lblSenha)
        Me.GrpBiometria.Controls.Add(Me.picMain)
        Me.GrpBiometria.Controls.Add(Me.lblSituacao)
        Me.GrpBiometria.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBiometria.ForeColor = System.Drawing.Color.White
        Me.GrpBiometria.Location = New System.Drawing.Point(15, 9)
        Me.GrpBiometria.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpBiometria.Name = "GrpBiometria"
        Me.GrpBiometria.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpBiometria.Size = New System.Drawing.Size(95, 124)
        Me.GrpBiometria.TabIndex = 29
        Me.GrpBiometria.TabStop = False
        Me.GrpBiometria.Text = "Leitor Biométrico"
        '
        'lblSenha
        '
        Me.lblSenha.BackColor = System.Drawing.Color.Yellow
        Me.lblSenha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenha.ForeColor = System.Drawing.Color.Black
        Me.lblSenha.Location = New System.Drawing.Point(113, 18)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(75, 101)
        Me.lblSenha.TabIndex = 27
        Me.lblSenha.Text = "Identificação digital desativada. Usuário utilizando senha."
        Me.lblSenha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picMain
        '
        Me.picMain.BackColor = System.Drawing.SystemColors.Control
        Me.picMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMain.Image = CType(resources.GetObject("picMain.Image"), System.Drawing.Image)
        Me.picMain.Location = New System.Drawing.Point(7, 12)
        Me.picMain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(78, 94)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMain.TabIndex = 26
        Me.picMain.TabStop = False
        '
        'lblSituacao
        '
        Me.lblSituacao.Location = New System.Drawing.Point(5, 107)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(84, 15)
        Me.lblSituacao.TabIndex = 25
        Me.lblSituacao.Text = "não inicializado"
        Me.lblSituacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdIdentifica
        '
        Me.grdIdentifica.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grdIdentifica.AllowUserToAddRows = False
        Me.grdIdentifica.AllowUserToDeleteRows = False
        Me.grdIdentifica.AllowUserToResizeColumns = False
        Me.grdIdentifica.AllowUserToResizeRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.grdIdentifica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdIdentifica.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdIdentifica.BackgroundColor = System.Drawing.Color.White
        Me.grdIdentifica.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.grdIdentifica.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIdentifica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdIdentifica.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIdentifica.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdIdentifica.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdIdentifica.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdIdentifica.EnableHeadersVisualStyles = False
        Me.grdIdentifica.GridColor = System.Drawing.Color.Maroon
        Me.grdIdentifica.Location = New System.Drawing.Point(6, 37)
        Me.grdIdentifica.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdIdentifica.MultiSelect = False
        Me.grdIdentifica.Name = "grdIdentifica"
        Me.grdIdentifica.ReadOnly = True
        Me.grdIdentifica.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdIdentifica.RowTemplate.Height = 24
        Me.grdIdentifica.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIdentifica.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdIdentifica.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdIdentifica.ShowCellErrors = False
        Me.grdIdentifica.ShowCellToolTips = False
        Me.grdIdentifica.ShowEditingIcon = False
        Me.grdIdentifica.ShowRowErrors = False
        Me.grdIdentifica.Size = New System.Drawing.Size(637, 42)
        Me.grdIdentifica.TabIndex = 26
        Me.grdIdentifica.Visible = False
        '
        'GrpResponsavel
        '
        Me.GrpResponsavel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpResponsavel.Controls.Add(Me.ViewResponsavel)
        Me.GrpResponsavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpResponsavel.ForeColor = System.Drawing.Color.White
        Me.GrpResponsavel.Location = New System.Drawing.Point(259, 351)
        Me.GrpResponsavel.Name = "GrpResponsavel"
        Me.GrpResponsavel.Size = New System.Drawing.Size(399, 137)
        Me.GrpResponsavel.TabIndex = 54
        Me.GrpResponsavel.TabStop = False
        Me.GrpResponsavel.Text = "Selecione o responsável pela consulta"
        Me.GrpResponsavel.Visible = False
        '
        'ViewResponsavel
        '
        Me.ViewResponsavel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ViewResponsavel.AllowUserToAddRows = False
        Me.ViewResponsavel.AllowUserToDeleteRows = False
        Me.ViewResponsavel.AllowUserToResizeColumns = False
        Me.ViewResponsavel.AllowUserToResizeRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Maroon
        Me.ViewResponsavel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.ViewResponsavel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ViewResponsavel.BackgroundColor = System.Drawing.Color.White
        Me.ViewResponsavel.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.ViewResponsavel.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ViewResponsavel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.ViewResponsavel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ViewResponsavel.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ViewResponsavel.DefaultCellStyle = DataGridViewCellStyle6
        Me.ViewResponsavel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.ViewResponsavel.EnableHeadersVisualStyles = False
        Me.ViewResponsavel.GridColor = System.Drawing.Color.Maroon
        Me.ViewResponsavel.Location = New System.Drawing.Point(15, 20)
        Me.ViewResponsavel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ViewResponsavel.MultiSelect = False
        Me.ViewResponsavel.Name = "ViewResponsavel"
        Me.ViewResponsavel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ViewResponsavel.RowTemplate.Height = 24
        Me.ViewResponsavel.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ViewResponsavel.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ViewResponsavel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ViewResponsavel.ShowCellErrors = False
        Me.ViewResponsavel.ShowCellToolTips = False
        Me.ViewResponsavel.ShowEditingIcon = False
        Me.ViewResponsavel.ShowRowErrors = False
        Me.ViewResponsavel.Size = New System.Drawing.Size(369, 102)
        Me.ViewResponsavel.TabIndex = 54
        '
        'GrpUpload
        '
        Me.GrpUpload.BackColor = System.Drawing.Color.Gold
        Me.GrpUpload.Controls.Add(Me.txtArquivoDespesas)
        Me.GrpUpload.Controls.Add(Me.PicBuscarArquivo)
        Me.GrpUpload.ForeColor = System.Drawing.Color.DarkBlue
        Me.GrpUpload.Location = New System.Drawing.Point(153, 505)
        Me.GrpUpload.Name = "GrpUpload"
        Me.GrpUpload.Size = New System.Drawing.Size(490, 48)
        Me.GrpUpload.TabIndex = 221
        Me.GrpUpload.TabStop = False
        Me.GrpUpload.Text = "Upload de comprovantes, informe o arquivo de DESPESAS em PDF/JPG/JPEG"
        '
        'txtArquivoDespesas
        '
        Me.txtArquivoDespesas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArquivoDespesas.Location = New System.Drawing.Point(5, 16)
        Me.txtArquivoDespesas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtArquivoDespesas.Name = "txtArquivoDespesas"
        Me.txtArquivoDespesas.Size = New System.Drawing.Size(454, 22)
        Me.txtArquivoDespesas.TabIndex = 92
        '
        'PicBuscarArquivo
        '
        Me.PicBuscarArquivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBuscarArquivo.Image = CType(resources.GetObject("PicBuscarArquivo.Image"), System.Drawing.Image)
        Me.PicBuscarArquivo.Location = New System.Drawing.Point(460, 16)
        Me.PicBuscarArquivo.Name = "PicBuscarArquivo"
        Me.PicBuscarArquivo.Size = New System.Drawing.Size(24, 22)
        Me.PicBuscarArquivo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBuscarArquivo.TabIndex = 89
        Me.PicBuscarArquivo.TabStop = False
        Me.PicBuscarArquivo.Tag = "Localize o Conveniado no Google Maps."
        '
        'mskSenha
        '
        Me.mskSenha.Location = New System.Drawing.Point(17, 20)
        Me.mskSenha.Name = "mskSenha"
        Me.mskSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mskSenha.Size = New System.Drawing.Size(115, 20)
        Me.mskSenha.TabIndex = 7
        '
        'grpSenha
        '
        Me.grpSenha.BackColor = System.Drawing.Color.Aquamarine
        Me.grpSenha.Controls.Add(Me.btnValidaSenha)
        Me.grpSenha.Controls.Add(Me.mskSenha)
        Me.grpSenha.Location = New System.Drawing.Point(374, 327)
        Me.grpSenha.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenha.Name = "grpSenha"
        Me.grpSenha.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSenha.Size = New System.Drawing.Size(177, 49)
        Me.grpSenha.TabIndex = 36
        Me.grpSenha.TabStop = False
        Me.grpSenha.Text = "Senha"
        Me.grpSenha.Visible = False
        '
        'btnValidaSenha
        '
        Me.btnValidaSenha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidaSenha.Image = CType(resources.GetObject("btnValidaSenha.Image"), System.Drawing.Image)
        Me.btnValidaSenha.Location = New System.Drawing.Point(135, 19)
        Me.btnValidaSenha.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnValidaSenha.Name = "btnValidaSenha"
        Me.btnValidaSenha.Size = New System.Drawing.Size(33, 22)
        Me.btnValidaSenha.TabIndex = 9
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "Solsalia"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Solsalia-Segundo Plano"
        '
        'GrpMedico
        '
        Me.GrpMedico.BackColor = System.Drawing.SystemColors.Control
        Me.GrpMedico.Controls.Add(Me.cmbMedico)
        Me.GrpMedico.Controls.Add(Me.BtnAlerta)
        Me.GrpMedico.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpMedico.ForeColor = System.Drawing.Color.Maroon
        Me.GrpMedico.Location = New System.Drawing.Point(418, -2)
        Me.GrpMedico.Name = "GrpMedico"
        Me.GrpMedico.Size = New System.Drawing.Size(472, 54)
        Me.GrpMedico.TabIndex = 220
        Me.GrpMedico.TabStop = False
        Me.GrpMedico.Text = "Profissional"
        '
        'cmbMedico
        '
        Me.cmbMedico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedico.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedico.FormattingEnabled = True
        Me.cmbMedico.Location = New System.Drawing.Point(78, 14)
        Me.cmbMedico.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbMedico.Name = "cmbMedico"
        Me.cmbMedico.Size = New System.Drawing.Size(344, 26)
        Me.cmbMedico.TabIndex = 31
        '
        'BtnAlerta
        '
        Me.BtnAlerta.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnAlerta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlerta.Image = CType(resources.GetObject("BtnAlerta.Image"), System.Drawing.Image)
        Me.BtnAlerta.Location = New System.Drawing.Point(429, 6)
        Me.BtnAlerta.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAlerta.Name = "BtnAlerta"
        Me.BtnAlerta.Size = New System.Drawing.Size(37, 38)
        Me.BtnAlerta.TabIndex = 220
        Me.BtnAlerta.UseVisualStyleBackColor = False
        '
        'btnConsultarSessoes
        '
        Me.btnConsultarSessoes.BackColor = System.Drawing.Color.AliceBlue
        Me.btnConsultarSessoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsultarSessoes.ForeColor = System.Drawing.Color.Maroon
        Me.btnConsultarSessoes.Location = New System.Drawing.Point(773, 145)
        Me.btnConsultarSessoes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnConsultarSessoes.Name = "btnConsultarSessoes"
        Me.btnConsultarSessoes.Size = New System.Drawing.Size(98, 34)
        Me.btnConsultarSessoes.TabIndex = 219
        Me.btnConsultarSessoes.Text = "Consultar Fisioterapias"
        Me.btnConsultarSessoes.UseVisualStyleBackColor = False
        Me.btnConsultarSessoes.Visible = False
        '
        'AxGrFingerXCtrl1
        '
        Me.AxGrFingerXCtrl1.Enabled = True
        Me.AxGrFingerXCtrl1.Location = New System.Drawing.Point(809, 8)
        Me.AxGrFingerXCtrl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AxGrFingerXCtrl1.Name = "AxGrFingerXCtrl1"
        Me.AxGrFingerXCtrl1.OcxState = CType(resources.GetObject("AxGrFingerXCtrl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxGrFingerXCtrl1.Size = New System.Drawing.Size(32, 32)
        Me.AxGrFingerXCtrl1.TabIndex = 23
        '
        'GrpFechamentoHospitalar
        '
        Me.GrpFechamentoHospitalar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrpFechamentoHospitalar.Controls.Add(Me.GrpOPME)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.BtnDespesas)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.DatAlta)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.DatBaixa)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label26)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label25)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.cmbMedicoAnestesista)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.cmbMedicoAux2)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label15)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.cmbMedicoAux1)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label14)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.cmbMedicoP2)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label12)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.cmbMedicoP1)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label11)
        Me.GrpFechamentoHospitalar.Controls.Add(Me.Label23)
        Me.GrpFechamentoHospitalar.ForeColor = System.Drawing.Color.Maroon
        Me.GrpFechamentoHospitalar.Location = New System.Drawing.Point(21, 13)
        Me.GrpFechamentoHospitalar.Name = "GrpFechamentoHospitalar"
        Me.GrpFechamentoHospitalar.Size = New System.Drawing.Size(686, 205)
        Me.GrpFechamentoHospitalar.TabIndex = 224
        Me.GrpFechamentoHospitalar.TabStop = False
        Me.GrpFechamentoHospitalar.Text = "Fechamento Hospitalar"
        '
        'GrpOPME
        '
        Me.GrpOPME.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpOPME.Controls.Add(Me.RtbOPME)
        Me.GrpOPME.Location = New System.Drawing.Point(480, 15)
        Me.GrpOPME.Name = "GrpOPME"
        Me.GrpOPME.Size = New System.Drawing.Size(188, 152)
        Me.GrpOPME.TabIndex = 259
        Me.GrpOPME.TabStop = False
        Me.GrpOPME.Text = "Informada OPME"
        Me.GrpOPME.Visible = False
        '
        'RtbOPME
        '
        Me.RtbOPME.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RtbOPME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RtbOPME.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtbOPME.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.RtbOPME.Location = New System.Drawing.Point(10, 17)
        Me.RtbOPME.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RtbOPME.Name = "RtbOPME"
        Me.RtbOPME.Size = New System.Drawing.Size(170, 123)
        Me.RtbOPME.TabIndex = 24
        Me.RtbOPME.Text = ""
        '
        'BtnDespesas
        '
        Me.BtnDespesas.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnDespesas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDespesas.ForeColor = System.Drawing.Color.White
        Me.BtnDespesas.Location = New System.Drawing.Point(506, 171)
        Me.BtnDespesas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnDespesas.Name = "BtnDespesas"
        Me.BtnDespesas.Size = New System.Drawing.Size(146, 30)
        Me.BtnDespesas.TabIndex = 258
        Me.BtnDespesas.Text = "Informar Despesas"
        Me.BtnDespesas.UseVisualStyleBackColor = False
        '
        'DatAlta
        '
        Me.DatAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatAlta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatAlta.Location = New System.Drawing.Point(310, 19)
        Me.DatAlta.MinDate = New Date(2022, 1, 1, 0, 0, 0, 0)
        Me.DatAlta.Name = "DatAlta"
        Me.DatAlta.Size = New System.Drawing.Size(94, 24)
        Me.DatAlta.TabIndex = 252
        '
        'DatBaixa
        '
        Me.DatBaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatBaixa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatBaixa.Location = New System.Drawing.Point(130, 19)
        Me.DatBaixa.MinDate = New Date(2022, 1, 1, 0, 0, 0, 0)
        Me.DatBaixa.Name = "DatBaixa"
        Me.DatBaixa.Size = New System.Drawing.Size(94, 24)
        Me.DatBaixa.TabIndex = 251
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(230, 26)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 15)
        Me.Label26.TabIndex = 253
        Me.Label26.Text = "Data da Alta:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(14, 26)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(114, 15)
        Me.Label25.TabIndex = 250
        Me.Label25.Text = "Data da Internação:"
        '
        'cmbMedicoAnestesista
        '
        Me.cmbMedicoAnestesista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicoAnestesista.Enabled = False
        Me.cmbMedicoAnestesista.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedicoAnestesista.FormattingEnabled = True
        Me.cmbMedicoAnestesista.Location = New System.Drawing.Point(129, 174)
        Me.cmbMedicoAnestesista.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbMedicoAnestesista.Name = "cmbMedicoAnestesista"
        Me.cmbMedicoAnestesista.Size = New System.Drawing.Size(338, 26)
        Me.cmbMedicoAnestesista.TabIndex = 257
        '
        'cmbMedicoAux2
        '
        Me.cmbMedicoAux2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicoAux2.Enabled = False
        Me.cmbMedicoAux2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedicoAux2.FormattingEnabled = True
        Me.cmbMedicoAux2.Location = New System.Drawing.Point(129, 145)
        Me.cmbMedicoAux2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbMedicoAux2.Name = "cmbMedicoAux2"
        Me.cmbMedicoAux2.Size = New System.Drawing.Size(338, 26)
        Me.cmbMedicoAux2.TabIndex = 256
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(26, 151)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 15)
        Me.Label15.TabIndex = 214
        Me.Label15.Text = "Médico Auxiliar 2:"
        '
        'cmbMedicoAux1
        '
        Me.cmbMedicoAux1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicoAux1.Enabled = False
        Me.cmbMedicoAux1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedicoAux1.FormattingEnabled = True
        Me.cmbMedicoAux1.Location = New System.Drawing.Point(129, 114)
        Me.cmbMedicoAux1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbMedicoAux1.Name = "cmbMedicoAux1"
        Me.cmbMedicoAux1.Size = New System.Drawing.Size(338, 26)
        Me.cmbMedicoAux1.TabIndex = 255
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(26, 121)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 15)
        Me.Label14.TabIndex = 213
        Me.Label14.Text = "Médico Auxiliar 1:"
        '
        'cmbMedicoP2
        '
        Me.cmbMedicoP2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicoP2.Enabled = False
        Me.cmbMedicoP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedicoP2.FormattingEnabled = True
        Me.cmbMedicoP2.Location = New System.Drawing.Point(129, 84)
        Me.cmbMedicoP2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbMedicoP2.Name = "cmbMedicoP2"
        Me.cmbMedicoP2.Size = New System.Drawing.Size(338, 26)
        Me.cmbMedicoP2.TabIndex = 254
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(26, 91)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 15)
        Me.Label12.TabIndex = 212
        Me.Label12.Text = "Segundo Médico:"
        '
        'cmbMedicoP1
        '
        Me.cmbMedicoP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicoP1.Enabled = False
        Me.cmbMedicoP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMedicoP1.FormattingEnabled = True
        Me.cmbMedicoP1.Location = New System.Drawing.Point(130, 54)
        Me.cmbMedicoP1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbMedicoP1.Name = "cmbMedicoP1"
        Me.cmbMedicoP1.Size = New System.Drawing.Size(338, 26)
        Me.cmbMedicoP1.TabIndex = 253
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(29, 59)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 15)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "Médico Principal:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(53, 179)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 15)
        Me.Label23.TabIndex = 184
        Me.Label23.Text = "Anestesista:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.PicPrescricao)
        Me.Panel1.Controls.Add(Me.PicNFSe)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.mskTotal)
        Me.Panel1.Controls.Add(Me.GrpBiometria)
        Me.Panel1.Controls.Add(Me.PicNFSeVerde)
        Me.Panel1.Controls.Add(Me.PicPrescricaoVerde)
        Me.Panel1.Location = New System.Drawing.Point(764, 240)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 335)
        Me.Panel1.TabIndex = 93
        '
        'PicPrescricao
        '
        Me.PicPrescricao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPrescricao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPrescricao.Image = CType(resources.GetObject("PicPrescricao.Image"), System.Drawing.Image)
        Me.PicPrescricao.Location = New System.Drawing.Point(12, 215)
        Me.PicPrescricao.Name = "PicPrescricao"
        Me.PicPrescricao.Size = New System.Drawing.Size(50, 56)
        Me.PicPrescricao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrescricao.TabIndex = 229
        Me.PicPrescricao.TabStop = False
        Me.PicPrescricao.Tag = ""
        '
        'PicNFSe
        '
        Me.PicNFSe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNFSe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicNFSe.Image = CType(resources.GetObject("PicNFSe.Image"), System.Drawing.Image)
        Me.PicNFSe.Location = New System.Drawing.Point(61, 215)
        Me.PicNFSe.Name = "PicNFSe"
        Me.PicNFSe.Size = New System.Drawing.Size(50, 56)
        Me.PicNFSe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNFSe.TabIndex = 227
        Me.PicNFSe.TabStop = False
        Me.PicNFSe.Tag = ""
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(7, 279)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(106, 15)
        Me.lblTotal.TabIndex = 95
        Me.lblTotal.Text = "Total dos Serviços"
        '
        'mskTotal
        '
        Me.mskTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTotal.Location = New System.Drawing.Point(8, 295)
        Me.mskTotal.Name = "mskTotal"
        Me.mskTotal.Size = New System.Drawing.Size(105, 31)
        Me.mskTotal.TabIndex = 94
        Me.mskTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PicNFSeVerde
        '
        Me.PicNFSeVerde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNFSeVerde.Image = CType(resources.GetObject("PicNFSeVerde.Image"), System.Drawing.Image)
        Me.PicNFSeVerde.Location = New System.Drawing.Point(61, 215)
        Me.PicNFSeVerde.Name = "PicNFSeVerde"
        Me.PicNFSeVerde.Size = New System.Drawing.Size(50, 56)
        Me.PicNFSeVerde.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNFSeVerde.TabIndex = 228
        Me.PicNFSeVerde.TabStop = False
        Me.PicNFSeVerde.Tag = ""
        Me.PicNFSeVerde.Visible = False
        '
        'PicPrescricaoVerde
        '
        Me.PicPrescricaoVerde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPrescricaoVerde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPrescricaoVerde.Image = CType(resources.GetObject("PicPrescricaoVerde.Image"), System.Drawing.Image)
        Me.PicPrescricaoVerde.Location = New System.Drawing.Point(12, 215)
        Me.PicPrescricaoVerde.Name = "PicPrescricaoVerde"
        Me.PicPrescricaoVerde.Size = New System.Drawing.Size(50, 56)
        Me.PicPrescricaoVerde.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrescricaoVerde.TabIndex = 230
        Me.PicPrescricaoVerde.TabStop = False
        Me.PicPrescricaoVerde.Tag = ""
        Me.PicPrescricaoVerde.Visible = False
        '
        'GrpGuia
        '
        Me.GrpGuia.BackColor = System.Drawing.SystemColors.Control
        Me.GrpGuia.Controls.Add(Me.LblDataGuia)
        Me.GrpGuia.Controls.Add(Me.LblGuia)
        Me.GrpGuia.Controls.Add(Me.PicAutorizacao)
        Me.GrpGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpGuia.Location = New System.Drawing.Point(765, 378)
        Me.GrpGuia.Name = "GrpGuia"
        Me.GrpGuia.Size = New System.Drawing.Size(125, 71)
        Me.GrpGuia.TabIndex = 226
        Me.GrpGuia.TabStop = False
        Me.GrpGuia.Text = "Autorização"
        Me.GrpGuia.Visible = False
        '
        'LblDataGuia
        '
        Me.LblDataGuia.AutoSize = True
        Me.LblDataGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDataGuia.Location = New System.Drawing.Point(3, 45)
        Me.LblDataGuia.Name = "LblDataGuia"
        Me.LblDataGuia.Size = New System.Drawing.Size(69, 15)
        Me.LblDataGuia.TabIndex = 117
        Me.LblDataGuia.Text = "dd/mm/yyyy"
        '
        'LblGuia
        '
        Me.LblGuia.AutoSize = True
        Me.LblGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGuia.Location = New System.Drawing.Point(5, 25)
        Me.LblGuia.Name = "LblGuia"
        Me.LblGuia.Size = New System.Drawing.Size(67, 15)
        Me.LblGuia.TabIndex = 116
        Me.LblGuia.Text = "N. 999999 "
        '
        'PicAutorizacao
        '
        Me.PicAutorizacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicAutorizacao.Image = CType(resources.GetObject("PicAutorizacao.Image"), System.Drawing.Image)
        Me.PicAutorizacao.Location = New System.Drawing.Point(74, 15)
        Me.PicAutorizacao.Name = "PicAutorizacao"
        Me.PicAutorizacao.Size = New System.Drawing.Size(45, 45)
        Me.PicAutorizacao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAutorizacao.TabIndex = 115
        Me.PicAutorizacao.TabStop = False
        Me.PicAutorizacao.Tag = "Pedido/Prescriçao Médica"
        Me.PicAutorizacao.Visible = False
        '
        'GrpSenhaGerencial
        '
        Me.GrpSenhaGerencial.BackColor = System.Drawing.Color.Red
        Me.GrpSenhaGerencial.Controls.Add(Me.BtnSenhaGerencial)
        Me.GrpSenhaGerencial.Controls.Add(Me.MskSenhaGerencial)
        Me.GrpSenhaGerencial.ForeColor = System.Drawing.Color.White
        Me.GrpSenhaGerencial.Location = New System.Drawing.Point(374, 273)
        Me.GrpSenhaGerencial.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpSenhaGerencial.Name = "GrpSenhaGerencial"
        Me.GrpSenhaGerencial.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpSenhaGerencial.Size = New System.Drawing.Size(177, 49)
        Me.GrpSenhaGerencial.TabIndex = 112
        Me.GrpSenhaGerencial.TabStop = False
        Me.GrpSenhaGerencial.Text = "Senha Gerencial"
        Me.GrpSenhaGerencial.Visible = False
        '
        'BtnSenhaGerencial
        '
        Me.BtnSenhaGerencial.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSenhaGerencial.Image = CType(resources.GetObject("BtnSenhaGerencial.Image"), System.Drawing.Image)
        Me.BtnSenhaGerencial.Location = New System.Drawing.Point(135, 19)
        Me.BtnSenhaGerencial.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSenhaGerencial.Name = "BtnSenhaGerencial"
        Me.BtnSenhaGerencial.Size = New System.Drawing.Size(33, 22)
        Me.BtnSenhaGerencial.TabIndex = 8
        '
        'MskSenhaGerencial
        '
        Me.MskSenhaGerencial.Location = New System.Drawing.Point(17, 20)
        Me.MskSenhaGerencial.Name = "MskSenhaGerencial"
        Me.MskSenhaGerencial.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MskSenhaGerencial.Size = New System.Drawing.Size(115, 20)
        Me.MskSenhaGerencial.TabIndex = 7
        '
        'LogList
        '
        Me.LogList.Items.AddRange(New Object() {"+"})
        Me.LogList.Location = New System.Drawing.Point(123, 17)
        Me.LogList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LogList.Name = "LogList"
        Me.LogList.ScrollAlwaysVisible = True
        Me.LogList.Size = New System.Drawing.Size(717, 43)
        Me.LogList.TabIndex = 8
        '
        'grpStatus
        '
        Me.grpStatus.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpStatus.Controls.Add(Me.LogList)
        Me.grpStatus.ForeColor = System.Drawing.Color.Maroon
        Me.grpStatus.Location = New System.Drawing.Point(18, 580)
        Me.grpStatus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpStatus.Size = New System.Drawing.Size(871, 15)
        Me.grpStatus.TabIndex = 212
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status Leitor Biométrico"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "CPF:"
        '
        'txtCPF
        '
        Me.txtCPF.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPF.Enabled = False
        Me.txtCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(74, 28)
        Me.txtCPF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCPF.MaxLength = 14
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(97, 22)
        Me.txtCPF.TabIndex = 13
        '
        'lblPessoa
        '
        Me.lblPessoa.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPessoa.Location = New System.Drawing.Point(226, 19)
        Me.lblPessoa.Name = "lblPessoa"
        Me.lblPessoa.Size = New System.Drawing.Size(522, 23)
        Me.lblPessoa.TabIndex = 16
        Me.lblPessoa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.BtnWhats)
        Me.Panel2.Controls.Add(Me.BtnAutorizacao)
        Me.Panel2.Controls.Add(Me.BtnCorrigir)
        Me.Panel2.Controls.Add(Me.BtnQrCode)
        Me.Panel2.Controls.Add(Me.BtnSMS)
        Me.Panel2.Controls.Add(Me.BtnExcluir)
        Me.Panel2.Controls.Add(Me.BtnImprimir)
        Me.Panel2.Controls.Add(Me.BtnNaoCompareceu)
        Me.Panel2.Controls.Add(Me.BtnGravar)
        Me.Panel2.Controls.Add(Me.BtnLimpar)
        Me.Panel2.Location = New System.Drawing.Point(6, -2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 46)
        Me.Panel2.TabIndex = 216
        '
        'BtnWhats
        '
        Me.BtnWhats.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnWhats.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnWhats.Image = CType(resources.GetObject("BtnWhats.Image"), System.Drawing.Image)
        Me.BtnWhats.Location = New System.Drawing.Point(242, 6)
        Me.BtnWhats.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnWhats.Name = "BtnWhats"
        Me.BtnWhats.Size = New System.Drawing.Size(39, 37)
        Me.BtnWhats.TabIndex = 216
        Me.BtnWhats.UseVisualStyleBackColor = False
        '
        'BtnAutorizacao
        '
        Me.BtnAutorizacao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAutorizacao.Image = CType(resources.GetObject("BtnAutorizacao.Image"), System.Drawing.Image)
        Me.BtnAutorizacao.Location = New System.Drawing.Point(358, 6)
        Me.BtnAutorizacao.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnAutorizacao.Name = "BtnAutorizacao"
        Me.BtnAutorizacao.Size = New System.Drawing.Size(50, 37)
        Me.BtnAutorizacao.TabIndex = 99
        '
        'BtnCorrigir
        '
        Me.BtnCorrigir.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnCorrigir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCorrigir.Image = CType(resources.GetObject("BtnCorrigir.Image"), System.Drawing.Image)
        Me.BtnCorrigir.Location = New System.Drawing.Point(318, 6)
        Me.BtnCorrigir.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCorrigir.Name = "BtnCorrigir"
        Me.BtnCorrigir.Size = New System.Drawing.Size(39, 37)
        Me.BtnCorrigir.TabIndex = 98
        Me.BtnCorrigir.Text = "NC"
        Me.BtnCorrigir.UseVisualStyleBackColor = False
        '
        'BtnQrCode
        '
        Me.BtnQrCode.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnQrCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQrCode.Image = CType(resources.GetObject("BtnQrCode.Image"), System.Drawing.Image)
        Me.BtnQrCode.Location = New System.Drawing.Point(278, 6)
        Me.BtnQrCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnQrCode.Name = "BtnQrCode"
        Me.BtnQrCode.Size = New System.Drawing.Size(41, 37)
        Me.BtnQrCode.TabIndex = 97
        Me.BtnQrCode.UseVisualStyleBackColor = False
        '
        'BtnSMS
        '
        Me.BtnSMS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnSMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSMS.Image = CType(resources.GetObject("BtnSMS.Image"), System.Drawing.Image)
        Me.BtnSMS.Location = New System.Drawing.Point(206, 6)
        Me.BtnSMS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnSMS.Name = "BtnSMS"
        Me.BtnSMS.Size = New System.Drawing.Size(39, 37)
        Me.BtnSMS.TabIndex = 96
        Me.BtnSMS.UseVisualStyleBackColor = False
        '
        'BtnExcluir
        '
        Me.BtnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExcluir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExcluir.Image = CType(resources.GetObject("BtnExcluir.Image"), System.Drawing.Image)
        Me.BtnExcluir.Location = New System.Drawing.Point(82, 5)
        Me.BtnExcluir.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnExcluir.Name = "BtnExcluir"
        Me.BtnExcluir.Size = New System.Drawing.Size(42, 41)
        Me.BtnExcluir.TabIndex = 215
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.Image = CType(resources.GetObject("BtnImprimir.Image"), System.Drawing.Image)
        Me.BtnImprimir.Location = New System.Drawing.Point(125, 6)
        Me.BtnImprimir.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(39, 39)
        Me.BtnImprimir.TabIndex = 86
        '
        'BtnNaoCompareceu
        '
        Me.BtnNaoCompareceu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnNaoCompareceu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNaoCompareceu.Location = New System.Drawing.Point(168, 6)
        Me.BtnNaoCompareceu.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnNaoCompareceu.Name = "BtnNaoCompareceu"
        Me.BtnNaoCompareceu.Size = New System.Drawing.Size(39, 37)
        Me.BtnNaoCompareceu.TabIndex = 82
        Me.BtnNaoCompareceu.Text = "NC"
        Me.BtnNaoCompareceu.UseVisualStyleBackColor = False
        '
        'BtnGravar
        '
        Me.BtnGravar.Enabled = False
        Me.BtnGravar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGravar.Image = CType(resources.GetObject("BtnGravar.Image"), System.Drawing.Image)
        Me.BtnGravar.Location = New System.Drawing.Point(42, 5)
        Me.BtnGravar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnGravar.Name = "BtnGravar"
        Me.BtnGravar.Size = New System.Drawing.Size(41, 39)
        Me.BtnGravar.TabIndex = 214
        '
        'BtnLimpar
        '
        Me.BtnLimpar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpar.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BtnLimpar.Image = CType(resources.GetObject("BtnLimpar.Image"), System.Drawing.Image)
        Me.BtnLimpar.Location = New System.Drawing.Point(5, 6)
        Me.BtnLimpar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnLimpar.Name = "BtnLimpar"
        Me.BtnLimpar.Size = New System.Drawing.Size(39, 37)
        Me.BtnLimpar.TabIndex = 48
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
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContribuintes.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdContribuintes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdContribuintes.EnableHeadersVisualStyles = False
        Me.grdContribuintes.GridColor = System.Drawing.Color.Silver
        Me.grdContribuintes.Location = New System.Drawing.Point(222, 18)
        Me.grdContribuintes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grdContribuintes.MultiSelect = False
        Me.grdContribuintes.Name = "grdContribuintes"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContribuintes.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdContribuintes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdContribuintes.RowTemplate.Height = 24
        Me.grdContribuintes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContribuintes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdContribuintes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContribuintes.ShowCellErrors = False
        Me.grdContribuintes.ShowCellToolTips = False
        Me.grdContribuintes.ShowEditingIcon = False
        Me.grdContribuintes.ShowRowErrors = False
        Me.grdContribuintes.Size = New System.Drawing.Size(585, 161)
        Me.grdContribuintes.TabIndex = 15
        Me.grdContribuintes.Visible = False
        '
        'lblMatricula
        '
        Me.lblMatricula.AutoSize = True
        Me.lblMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatricula.Location = New System.Drawing.Point(10, 7)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(65, 16)
        Me.lblMatricula.TabIndex = 13
        Me.lblMatricula.Text = "Matricula:"
        '
        'grpIdentificação
        '
        Me.grpIdentificação.BackColor = System.Drawing.SystemColors.Control
        Me.grpIdentificação.Controls.Add(Me.btnConsultarSessoes)
        Me.grpIdentificação.Controls.Add(Me.grpEstatistica)
        Me.grpIdentificação.Controls.Add(Me.btnMatricula)
        Me.grpIdentificação.Controls.Add(Me.Panel3)
        Me.grpIdentificação.Controls.Add(Me.rtbPessoa)
        Me.grpIdentificação.Controls.Add(Me.PicPessoa)
        Me.grpIdentificação.Controls.Add(Me.AxGrFingerXCtrl1)
        Me.grpIdentificação.Controls.Add(Me.lblPessoa)
        Me.grpIdentificação.Controls.Add(Me.grdContribuintes)
        Me.grpIdentificação.ForeColor = System.Drawing.Color.Maroon
        Me.grpIdentificação.Location = New System.Drawing.Point(6, 54)
        Me.grpIdentificação.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpIdentificação.Name = "grpIdentificação"
        Me.grpIdentificação.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpIdentificação.Size = New System.Drawing.Size(884, 181)
        Me.grpIdentificação.TabIndex = 211
        Me.grpIdentificação.TabStop = False
        Me.grpIdentificação.Text = "Identificação do Contribuinte"
        '
        'grpEstatistica
        '
        Me.grpEstatistica.BackColor = System.Drawing.SystemColors.Control
        Me.grpEstatistica.Controls.Add(Me.rtbApoio)
        Me.grpEstatistica.Controls.Add(Me.grdIdentifica)
        Me.grpEstatistica.ForeColor = System.Drawing.Color.Maroon
        Me.grpEstatistica.Location = New System.Drawing.Point(6, 81)
        Me.grpEstatistica.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpEstatistica.Name = "grpEstatistica"
        Me.grpEstatistica.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpEstatistica.Size = New System.Drawing.Size(744, 98)
        Me.grpEstatistica.TabIndex = 225
        Me.grpEstatistica.TabStop = False
        Me.grpEstatistica.Text = "Estatística do Paciente"
        '
        'btnMatricula
        '
        Me.btnMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMatricula.Image = CType(resources.GetObject("btnMatricula.Image"), System.Drawing.Image)
        Me.btnMatricula.Location = New System.Drawing.Point(180, 17)
        Me.btnMatricula.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnMatricula.Name = "btnMatricula"
        Me.btnMatricula.Size = New System.Drawing.Size(33, 56)
        Me.btnMatricula.TabIndex = 14
        Me.btnMatricula.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.CmbMatricula)
        Me.Panel3.Controls.Add(Me.lblMatricula)
        Me.Panel3.Controls.Add(Me.txtCPF)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(9, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(174, 54)
        Me.Panel3.TabIndex = 95
        '
        'CmbMatricula
        '
        Me.CmbMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMatricula.FormattingEnabled = True
        Me.CmbMatricula.Location = New System.Drawing.Point(74, 2)
        Me.CmbMatricula.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbMatricula.Name = "CmbMatricula"
        Me.CmbMatricula.Size = New System.Drawing.Size(97, 24)
        Me.CmbMatricula.TabIndex = 314
        '
        'rtbPessoa
        '
        Me.rtbPessoa.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.rtbPessoa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbPessoa.Enabled = False
        Me.rtbPessoa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbPessoa.Location = New System.Drawing.Point(226, 46)
        Me.rtbPessoa.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rtbPessoa.Name = "rtbPessoa"
        Me.rtbPessoa.Size = New System.Drawing.Size(522, 33)
        Me.rtbPessoa.TabIndex = 94
        Me.rtbPessoa.Text = ""
        '
        'PicPessoa
        '
        Me.PicPessoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPessoa.Location = New System.Drawing.Point(771, 17)
        Me.PicPessoa.Name = "PicPessoa"
        Me.PicPessoa.Size = New System.Drawing.Size(100, 128)
        Me.PicPessoa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPessoa.TabIndex = 93
        Me.PicPessoa.TabStop = False
        '
        'TabAtendimento
        '
        Me.TabAtendimento.Controls.Add(Me.TabOdontologico)
        Me.TabAtendimento.Controls.Add(Me.TabHospitalar)
        Me.TabAtendimento.Controls.Add(Me.TabPrincipal)
        Me.TabAtendimento.Controls.Add(Me.TabExamesVinculados)
        Me.TabAtendimento.Location = New System.Drawing.Point(6, 239)
        Me.TabAtendimento.Margin = New System.Windows.Forms.Padding(2)
        Me.TabAtendimento.Name = "TabAtendimento"
        Me.TabAtendimento.SelectedIndex = 0
        Me.TabAtendimento.Size = New System.Drawing.Size(753, 342)
        Me.TabAtendimento.TabIndex = 225
        '
        'TabOdontologico
        '
        Me.TabOdontologico.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabOdontologico.Controls.Add(Me.Lbl28)
        Me.TabOdontologico.Controls.Add(Me.lbl38)
        Me.TabOdontologico.Controls.Add(Me.lbl48)
        Me.TabOdontologico.Controls.Add(Me.Lbl18)
        Me.TabOdontologico.Controls.Add(Me.Lbl74)
        Me.TabOdontologico.Controls.Add(Me.Lbl73)
        Me.TabOdontologico.Controls.Add(Me.Lbl72)
        Me.TabOdontologico.Controls.Add(Me.Lbl71)
        Me.TabOdontologico.Controls.Add(Me.Lbl81)
        Me.TabOdontologico.Controls.Add(Me.LBL84)
        Me.TabOdontologico.Controls.Add(Me.Lbl83)
        Me.TabOdontologico.Controls.Add(Me.Lbl82)
        Me.TabOdontologico.Controls.Add(Me.Lbl85)
        Me.TabOdontologico.Controls.Add(Me.Lbl75)
        Me.TabOdontologico.Controls.Add(Me.Lbl65)
        Me.TabOdontologico.Controls.Add(Me.Lbl64)
        Me.TabOdontologico.Controls.Add(Me.Lbl63)
        Me.TabOdontologico.Controls.Add(Me.Lbl62)
        Me.TabOdontologico.Controls.Add(Me.Lbl61)
        Me.TabOdontologico.Controls.Add(Me.Lbl51)
        Me.TabOdontologico.Controls.Add(Me.Lbl12)
        Me.TabOdontologico.Controls.Add(Me.Lbl13)
        Me.TabOdontologico.Controls.Add(Me.Lbl14)
        Me.TabOdontologico.Controls.Add(Me.Lbl15)
        Me.TabOdontologico.Controls.Add(Me.Lbl16)
        Me.TabOdontologico.Controls.Add(Me.Lbl17)
        Me.TabOdontologico.Controls.Add(Me.lb53)
        Me.TabOdontologico.Controls.Add(Me.lbl52)
        Me.TabOdontologico.Controls.Add(Me.lbl47)
        Me.TabOdontologico.Controls.Add(Me.lbl46)
        Me.TabOdontologico.Controls.Add(Me.lbl45)
        Me.TabOdontologico.Controls.Add(Me.lbl44)
        Me.TabOdontologico.Controls.Add(Me.lbl43)
        Me.TabOdontologico.Controls.Add(Me.lbl42)
        Me.TabOdontologico.Controls.Add(Me.lbl41)
        Me.TabOdontologico.Controls.Add(Me.lbl31)
        Me.TabOdontologico.Controls.Add(Me.lbl32)
        Me.TabOdontologico.Controls.Add(Me.lbl33)
        Me.TabOdontologico.Controls.Add(Me.lbl34)
        Me.TabOdontologico.Controls.Add(Me.lbl35)
        Me.TabOdontologico.Controls.Add(Me.lbl36)
        Me.TabOdontologico.Controls.Add(Me.lbl37)
        Me.TabOdontologico.Controls.Add(Me.lbl54)
        Me.TabOdontologico.Controls.Add(Me.lbl55)
        Me.TabOdontologico.Controls.Add(Me.Lbl27)
        Me.TabOdontologico.Controls.Add(Me.Lbl26)
        Me.TabOdontologico.Controls.Add(Me.Lbl25)
        Me.TabOdontologico.Controls.Add(Me.Lbl24)
        Me.TabOdontologico.Controls.Add(Me.Lbl23)
        Me.TabOdontologico.Controls.Add(Me.Lbl22)
        Me.TabOdontologico.Controls.Add(Me.Lbl21)
        Me.TabOdontologico.Controls.Add(Me.Lbl11)
        Me.TabOdontologico.Controls.Add(Me.MskValorOdontologico)
        Me.TabOdontologico.Controls.Add(Me.Label6)
        Me.TabOdontologico.Controls.Add(Me.Label5)
        Me.TabOdontologico.Controls.Add(Me.CmbProcedimentosOdontologicos)
        Me.TabOdontologico.Controls.Add(Me.MskDente)
        Me.TabOdontologico.Controls.Add(Me.LblDente)
        Me.TabOdontologico.Controls.Add(Me.PicArcadaDentaria)
        Me.TabOdontologico.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOdontologico.Location = New System.Drawing.Point(4, 22)
        Me.TabOdontologico.Margin = New System.Windows.Forms.Padding(2)
        Me.TabOdontologico.Name = "TabOdontologico"
        Me.TabOdontologico.Padding = New System.Windows.Forms.Padding(2)
        Me.TabOdontologico.Size = New System.Drawing.Size(745, 316)
        Me.TabOdontologico.TabIndex = 1
        Me.TabOdontologico.Text = "Atendimento Odontológico"
        '
        'Lbl28
        '
        Me.Lbl28.AutoSize = True
        Me.Lbl28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl28.Location = New System.Drawing.Point(540, 123)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.Size = New System.Drawing.Size(19, 13)
        Me.Lbl28.TabIndex = 158
        Me.Lbl28.Text = "28"
        '
        'lbl38
        '
        Me.lbl38.AutoSize = True
        Me.lbl38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl38.Location = New System.Drawing.Point(540, 139)
        Me.lbl38.Name = "lbl38"
        Me.lbl38.Size = New System.Drawing.Size(19, 13)
        Me.lbl38.TabIndex = 157
        Me.lbl38.Text = "38"
        '
        'lbl48
        '
        Me.lbl48.AutoSize = True
        Me.lbl48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl48.Location = New System.Drawing.Point(88, 139)
        Me.lbl48.Name = "lbl48"
        Me.lbl48.Size = New System.Drawing.Size(19, 13)
        Me.lbl48.TabIndex = 156
        Me.lbl48.Text = "48"
        '
        'Lbl18
        '
        Me.Lbl18.AutoSize = True
        Me.Lbl18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl18.ForeColor = System.Drawing.Color.Black
        Me.Lbl18.Location = New System.Drawing.Point(88, 121)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.Size = New System.Drawing.Size(19, 13)
        Me.Lbl18.TabIndex = 155
        Me.Lbl18.Text = "18"
        '
        'Lbl74
        '
        Me.Lbl74.AutoSize = True
        Me.Lbl74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl74.Location = New System.Drawing.Point(420, 258)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.Size = New System.Drawing.Size(19, 13)
        Me.Lbl74.TabIndex = 154
        Me.Lbl74.Text = "74"
        '
        'Lbl73
        '
        Me.Lbl73.AutoSize = True
        Me.Lbl73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl73.Location = New System.Drawing.Point(394, 258)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.Size = New System.Drawing.Size(19, 13)
        Me.Lbl73.TabIndex = 153
        Me.Lbl73.Text = "73"
        '
        'Lbl72
        '
        Me.Lbl72.AutoSize = True
        Me.Lbl72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl72.Location = New System.Drawing.Point(370, 258)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.Size = New System.Drawing.Size(19, 13)
        Me.Lbl72.TabIndex = 152
        Me.Lbl72.Text = "72"
        '
        'Lbl71
        '
        Me.Lbl71.AutoSize = True
        Me.Lbl71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl71.Location = New System.Drawing.Point(345, 258)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.Size = New System.Drawing.Size(19, 13)
        Me.Lbl71.TabIndex = 151
        Me.Lbl71.Text = "71"
        '
        'Lbl81
        '
        Me.Lbl81.AutoSize = True
        Me.Lbl81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl81.Location = New System.Drawing.Point(286, 258)
        Me.Lbl81.Name = "Lbl81"
        Me.Lbl81.Size = New System.Drawing.Size(19, 13)
        Me.Lbl81.TabIndex = 150
        Me.Lbl81.Text = "81"
        '
        'LBL84
        '
        Me.LBL84.AutoSize = True
        Me.LBL84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL84.Location = New System.Drawing.Point(207, 258)
        Me.LBL84.Name = "LBL84"
        Me.LBL84.Size = New System.Drawing.Size(19, 13)
        Me.LBL84.TabIndex = 149
        Me.LBL84.Text = "84"
        '
        'Lbl83
        '
        Me.Lbl83.AutoSize = True
        Me.Lbl83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl83.Location = New System.Drawing.Point(233, 258)
        Me.Lbl83.Name = "Lbl83"
        Me.Lbl83.Size = New System.Drawing.Size(19, 13)
        Me.Lbl83.TabIndex = 148
        Me.Lbl83.Text = "83"
        '
        'Lbl82
        '
        Me.Lbl82.AutoSize = True
        Me.Lbl82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl82.Location = New System.Drawing.Point(261, 258)
        Me.Lbl82.Name = "Lbl82"
        Me.Lbl82.Size = New System.Drawing.Size(19, 13)
        Me.Lbl82.TabIndex = 147
        Me.Lbl82.Text = "82"
        '
        'Lbl85
        '
        Me.Lbl85.AutoSize = True
        Me.Lbl85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl85.Location = New System.Drawing.Point(182, 258)
        Me.Lbl85.Name = "Lbl85"
        Me.Lbl85.Size = New System.Drawing.Size(19, 13)
        Me.Lbl85.TabIndex = 146
        Me.Lbl85.Text = "85"
        '
        'Lbl75
        '
        Me.Lbl75.AutoSize = True
        Me.Lbl75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl75.Location = New System.Drawing.Point(447, 258)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.Size = New System.Drawing.Size(19, 13)
        Me.Lbl75.TabIndex = 145
        Me.Lbl75.Text = "75"
        '
        'Lbl65
        '
        Me.Lbl65.AutoSize = True
        Me.Lbl65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl65.Location = New System.Drawing.Point(447, 242)
        Me.Lbl65.Name = "Lbl65"
        Me.Lbl65.Size = New System.Drawing.Size(19, 13)
        Me.Lbl65.TabIndex = 144
        Me.Lbl65.Text = "65"
        '
        'Lbl64
        '
        Me.Lbl64.AutoSize = True
        Me.Lbl64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl64.Location = New System.Drawing.Point(422, 242)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.Size = New System.Drawing.Size(19, 13)
        Me.Lbl64.TabIndex = 143
        Me.Lbl64.Text = "64"
        '
        'Lbl63
        '
        Me.Lbl63.AutoSize = True
        Me.Lbl63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl63.Location = New System.Drawing.Point(398, 242)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.Size = New System.Drawing.Size(19, 13)
        Me.Lbl63.TabIndex = 142
        Me.Lbl63.Text = "63"
        '
        'Lbl62
        '
        Me.Lbl62.AutoSize = True
        Me.Lbl62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl62.Location = New System.Drawing.Point(370, 242)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.Size = New System.Drawing.Size(19, 13)
        Me.Lbl62.TabIndex = 141
        Me.Lbl62.Text = "62"
        '
        'Lbl61
        '
        Me.Lbl61.AutoSize = True
        Me.Lbl61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl61.Location = New System.Drawing.Point(346, 242)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.Size = New System.Drawing.Size(19, 13)
        Me.Lbl61.TabIndex = 140
        Me.Lbl61.Text = "61"
        '
        'Lbl51
        '
        Me.Lbl51.AutoSize = True
        Me.Lbl51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl51.Location = New System.Drawing.Point(286, 242)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.Size = New System.Drawing.Size(19, 13)
        Me.Lbl51.TabIndex = 139
        Me.Lbl51.Text = "51"
        '
        'Lbl12
        '
        Me.Lbl12.AutoSize = True
        Me.Lbl12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl12.Location = New System.Drawing.Point(262, 122)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(19, 13)
        Me.Lbl12.TabIndex = 138
        Me.Lbl12.Text = "12"
        '
        'Lbl13
        '
        Me.Lbl13.AutoSize = True
        Me.Lbl13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl13.Location = New System.Drawing.Point(236, 122)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.Size = New System.Drawing.Size(19, 13)
        Me.Lbl13.TabIndex = 137
        Me.Lbl13.Text = "13"
        '
        'Lbl14
        '
        Me.Lbl14.AutoSize = True
        Me.Lbl14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl14.Location = New System.Drawing.Point(207, 121)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.Size = New System.Drawing.Size(19, 13)
        Me.Lbl14.TabIndex = 136
        Me.Lbl14.Text = "14"
        '
        'Lbl15
        '
        Me.Lbl15.AutoSize = True
        Me.Lbl15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl15.Location = New System.Drawing.Point(182, 121)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.Size = New System.Drawing.Size(19, 13)
        Me.Lbl15.TabIndex = 135
        Me.Lbl15.Text = "15"
        '
        'Lbl16
        '
        Me.Lbl16.AutoSize = True
        Me.Lbl16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl16.Location = New System.Drawing.Point(150, 121)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.Size = New System.Drawing.Size(19, 13)
        Me.Lbl16.TabIndex = 134
        Me.Lbl16.Text = "16"
        '
        'Lbl17
        '
        Me.Lbl17.AutoSize = True
        Me.Lbl17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl17.Location = New System.Drawing.Point(118, 121)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.Size = New System.Drawing.Size(19, 13)
        Me.Lbl17.TabIndex = 133
        Me.Lbl17.Text = "17"
        '
        'lb53
        '
        Me.lb53.AutoSize = True
        Me.lb53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb53.Location = New System.Drawing.Point(233, 242)
        Me.lb53.Name = "lb53"
        Me.lb53.Size = New System.Drawing.Size(19, 13)
        Me.lb53.TabIndex = 132
        Me.lb53.Text = "53"
        '
        'lbl52
        '
        Me.lbl52.AutoSize = True
        Me.lbl52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl52.Location = New System.Drawing.Point(261, 242)
        Me.lbl52.Name = "lbl52"
        Me.lbl52.Size = New System.Drawing.Size(19, 13)
        Me.lbl52.TabIndex = 131
        Me.lbl52.Text = "52"
        '
        'lbl47
        '
        Me.lbl47.AutoSize = True
        Me.lbl47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl47.Location = New System.Drawing.Point(118, 139)
        Me.lbl47.Name = "lbl47"
        Me.lbl47.Size = New System.Drawing.Size(19, 13)
        Me.lbl47.TabIndex = 130
        Me.lbl47.Text = "47"
        '
        'lbl46
        '
        Me.lbl46.AutoSize = True
        Me.lbl46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl46.Location = New System.Drawing.Point(150, 139)
        Me.lbl46.Name = "lbl46"
        Me.lbl46.Size = New System.Drawing.Size(19, 13)
        Me.lbl46.TabIndex = 129
        Me.lbl46.Text = "46"
        '
        'lbl45
        '
        Me.lbl45.AutoSize = True
        Me.lbl45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl45.Location = New System.Drawing.Point(182, 139)
        Me.lbl45.Name = "lbl45"
        Me.lbl45.Size = New System.Drawing.Size(19, 13)
        Me.lbl45.TabIndex = 128
        Me.lbl45.Text = "45"
        '
        'lbl44
        '
        Me.lbl44.AutoSize = True
        Me.lbl44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl44.Location = New System.Drawing.Point(207, 139)
        Me.lbl44.Name = "lbl44"
        Me.lbl44.Size = New System.Drawing.Size(19, 13)
        Me.lbl44.TabIndex = 127
        Me.lbl44.Text = "44"
        '
        'lbl43
        '
        Me.lbl43.AutoSize = True
        Me.lbl43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl43.Location = New System.Drawing.Point(235, 139)
        Me.lbl43.Name = "lbl43"
        Me.lbl43.Size = New System.Drawing.Size(19, 13)
        Me.lbl43.TabIndex = 126
        Me.lbl43.Text = "43"
        '
        'lbl42
        '
        Me.lbl42.AutoSize = True
        Me.lbl42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl42.Location = New System.Drawing.Point(262, 140)
        Me.lbl42.Name = "lbl42"
        Me.lbl42.Size = New System.Drawing.Size(19, 13)
        Me.lbl42.TabIndex = 125
        Me.lbl42.Text = "42"
        '
        'lbl41
        '
        Me.lbl41.AutoSize = True
        Me.lbl41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl41.Location = New System.Drawing.Point(286, 139)
        Me.lbl41.Name = "lbl41"
        Me.lbl41.Size = New System.Drawing.Size(19, 13)
        Me.lbl41.TabIndex = 124
        Me.lbl41.Text = "41"
        '
        'lbl31
        '
        Me.lbl31.AutoSize = True
        Me.lbl31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl31.Location = New System.Drawing.Point(346, 140)
        Me.lbl31.Name = "lbl31"
        Me.lbl31.Size = New System.Drawing.Size(19, 13)
        Me.lbl31.TabIndex = 123
        Me.lbl31.Text = "31"
        '
        'lbl32
        '
        Me.lbl32.AutoSize = True
        Me.lbl32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl32.Location = New System.Drawing.Point(370, 140)
        Me.lbl32.Name = "lbl32"
        Me.lbl32.Size = New System.Drawing.Size(19, 13)
        Me.lbl32.TabIndex = 122
        Me.lbl32.Text = "32"
        '
        'lbl33
        '
        Me.lbl33.AutoSize = True
        Me.lbl33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl33.Location = New System.Drawing.Point(394, 140)
        Me.lbl33.Name = "lbl33"
        Me.lbl33.Size = New System.Drawing.Size(19, 13)
        Me.lbl33.TabIndex = 121
        Me.lbl33.Text = "33"
        '
        'lbl34
        '
        Me.lbl34.AutoSize = True
        Me.lbl34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl34.Location = New System.Drawing.Point(420, 140)
        Me.lbl34.Name = "lbl34"
        Me.lbl34.Size = New System.Drawing.Size(19, 13)
        Me.lbl34.TabIndex = 120
        Me.lbl34.Text = "34"
        '
        'lbl35
        '
        Me.lbl35.AutoSize = True
        Me.lbl35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl35.Location = New System.Drawing.Point(447, 140)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(19, 13)
        Me.lbl35.TabIndex = 119
        Me.lbl35.Text = "35"
        '
        'lbl36
        '
        Me.lbl36.AutoSize = True
        Me.lbl36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl36.Location = New System.Drawing.Point(476, 140)
        Me.lbl36.Name = "lbl36"
        Me.lbl36.Size = New System.Drawing.Size(19, 13)
        Me.lbl36.TabIndex = 118
        Me.lbl36.Text = "36"
        '
        'lbl37
        '
        Me.lbl37.AutoSize = True
        Me.lbl37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl37.Location = New System.Drawing.Point(508, 139)
        Me.lbl37.Name = "lbl37"
        Me.lbl37.Size = New System.Drawing.Size(19, 13)
        Me.lbl37.TabIndex = 117
        Me.lbl37.Text = "37"
        '
        'lbl54
        '
        Me.lbl54.AutoSize = True
        Me.lbl54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl54.Location = New System.Drawing.Point(207, 242)
        Me.lbl54.Name = "lbl54"
        Me.lbl54.Size = New System.Drawing.Size(19, 13)
        Me.lbl54.TabIndex = 116
        Me.lbl54.Text = "54"
        '
        'lbl55
        '
        Me.lbl55.AutoSize = True
        Me.lbl55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl55.Location = New System.Drawing.Point(182, 242)
        Me.lbl55.Name = "lbl55"
        Me.lbl55.Size = New System.Drawing.Size(19, 13)
        Me.lbl55.TabIndex = 115
        Me.lbl55.Text = "55"
        '
        'Lbl27
        '
        Me.Lbl27.AutoSize = True
        Me.Lbl27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl27.Location = New System.Drawing.Point(508, 122)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.Size = New System.Drawing.Size(19, 13)
        Me.Lbl27.TabIndex = 114
        Me.Lbl27.Text = "27"
        '
        'Lbl26
        '
        Me.Lbl26.AutoSize = True
        Me.Lbl26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl26.Location = New System.Drawing.Point(476, 122)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.Size = New System.Drawing.Size(19, 13)
        Me.Lbl26.TabIndex = 113
        Me.Lbl26.Text = "26"
        '
        'Lbl25
        '
        Me.Lbl25.AutoSize = True
        Me.Lbl25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl25.Location = New System.Drawing.Point(447, 122)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.Size = New System.Drawing.Size(19, 13)
        Me.Lbl25.TabIndex = 112
        Me.Lbl25.Text = "25"
        '
        'Lbl24
        '
        Me.Lbl24.AutoSize = True
        Me.Lbl24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl24.Location = New System.Drawing.Point(420, 122)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.Size = New System.Drawing.Size(19, 13)
        Me.Lbl24.TabIndex = 111
        Me.Lbl24.Text = "24"
        '
        'Lbl23
        '
        Me.Lbl23.AutoSize = True
        Me.Lbl23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl23.Location = New System.Drawing.Point(394, 122)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.Size = New System.Drawing.Size(19, 13)
        Me.Lbl23.TabIndex = 110
        Me.Lbl23.Text = "23"
        '
        'Lbl22
        '
        Me.Lbl22.AutoSize = True
        Me.Lbl22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl22.Location = New System.Drawing.Point(370, 122)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.Size = New System.Drawing.Size(19, 13)
        Me.Lbl22.TabIndex = 109
        Me.Lbl22.Text = "22"
        '
        'Lbl21
        '
        Me.Lbl21.AutoSize = True
        Me.Lbl21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl21.Location = New System.Drawing.Point(346, 122)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.Size = New System.Drawing.Size(19, 13)
        Me.Lbl21.TabIndex = 108
        Me.Lbl21.Text = "21"
        '
        'Lbl11
        '
        Me.Lbl11.AutoSize = True
        Me.Lbl11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl11.Location = New System.Drawing.Point(286, 122)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.Size = New System.Drawing.Size(19, 13)
        Me.Lbl11.TabIndex = 107
        Me.Lbl11.Text = "11"
        '
        'MskValorOdontologico
        '
        Me.MskValorOdontologico.Enabled = False
        Me.MskValorOdontologico.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskValorOdontologico.Location = New System.Drawing.Point(552, 26)
        Me.MskValorOdontologico.Name = "MskValorOdontologico"
        Me.MskValorOdontologico.Size = New System.Drawing.Size(86, 26)
        Me.MskValorOdontologico.TabIndex = 104
        Me.MskValorOdontologico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(603, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Valor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Procedimento"
        '
        'CmbProcedimentosOdontologicos
        '
        Me.CmbProcedimentosOdontologicos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProcedimentosOdontologicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbProcedimentosOdontologicos.FormattingEnabled = True
        Me.CmbProcedimentosOdontologicos.Location = New System.Drawing.Point(14, 26)
        Me.CmbProcedimentosOdontologicos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CmbProcedimentosOdontologicos.Name = "CmbProcedimentosOdontologicos"
        Me.CmbProcedimentosOdontologicos.Size = New System.Drawing.Size(421, 28)
        Me.CmbProcedimentosOdontologicos.Sorted = True
        Me.CmbProcedimentosOdontologicos.TabIndex = 102
        '
        'MskDente
        '
        Me.MskDente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDente.Location = New System.Drawing.Point(446, 26)
        Me.MskDente.Name = "MskDente"
        Me.MskDente.Size = New System.Drawing.Size(91, 26)
        Me.MskDente.TabIndex = 103
        Me.MskDente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MskDente.ValidatingType = GetType(Integer)
        '
        'LblDente
        '
        Me.LblDente.AutoSize = True
        Me.LblDente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDente.Location = New System.Drawing.Point(435, 6)
        Me.LblDente.Name = "LblDente"
        Me.LblDente.Size = New System.Drawing.Size(105, 15)
        Me.LblDente.TabIndex = 99
        Me.LblDente.Text = "Número do Dente"
        '
        'PicArcadaDentaria
        '
        Me.PicArcadaDentaria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicArcadaDentaria.Image = CType(resources.GetObject("PicArcadaDentaria.Image"), System.Drawing.Image)
        Me.PicArcadaDentaria.Location = New System.Drawing.Point(14, 56)
        Me.PicArcadaDentaria.Name = "PicArcadaDentaria"
        Me.PicArcadaDentaria.Size = New System.Drawing.Size(623, 246)
        Me.PicArcadaDentaria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicArcadaDentaria.TabIndex = 104
        Me.PicArcadaDentaria.TabStop = False
        '
        'TabHospitalar
        '
        Me.TabHospitalar.Controls.Add(Me.DrgProcedimentos)
        Me.TabHospitalar.Controls.Add(Me.GrpFechamentoHospitalar)
        Me.TabHospitalar.Location = New System.Drawing.Point(4, 22)
        Me.TabHospitalar.Name = "TabHospitalar"
        Me.TabHospitalar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabHospitalar.Size = New System.Drawing.Size(745, 316)
        Me.TabHospitalar.TabIndex = 2
        Me.TabHospitalar.Text = "Fechamento Hospitalar"
        Me.TabHospitalar.UseVisualStyleBackColor = True
        '
        'DrgProcedimentos
        '
        Me.DrgProcedimentos.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DrgProcedimentos.AllowUserToAddRows = False
        Me.DrgProcedimentos.AllowUserToDeleteRows = False
        Me.DrgProcedimentos.AllowUserToResizeColumns = False
        Me.DrgProcedimentos.AllowUserToResizeRows = False
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DrgProcedimentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DrgProcedimentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DrgProcedimentos.BackgroundColor = System.Drawing.Color.White
        Me.DrgProcedimentos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DrgProcedimentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgProcedimentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DrgProcedimentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DrgProcedimentos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DrgProcedimentos.DefaultCellStyle = DataGridViewCellStyle13
        Me.DrgProcedimentos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DrgProcedimentos.EnableHeadersVisualStyles = False
        Me.DrgProcedimentos.GridColor = System.Drawing.Color.Maroon
        Me.DrgProcedimentos.Location = New System.Drawing.Point(21, 223)
        Me.DrgProcedimentos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DrgProcedimentos.MultiSelect = False
        Me.DrgProcedimentos.Name = "DrgProcedimentos"
        Me.DrgProcedimentos.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgProcedimentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DrgProcedimentos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DrgProcedimentos.RowTemplate.Height = 24
        Me.DrgProcedimentos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgProcedimentos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DrgProcedimentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DrgProcedimentos.ShowCellErrors = False
        Me.DrgProcedimentos.ShowCellToolTips = False
        Me.DrgProcedimentos.ShowEditingIcon = False
        Me.DrgProcedimentos.ShowRowErrors = False
        Me.DrgProcedimentos.Size = New System.Drawing.Size(686, 87)
        Me.DrgProcedimentos.TabIndex = 54
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.GrpGridServicos)
        Me.TabPrincipal.Controls.Add(Me.GrpServicoInformado)
        Me.TabPrincipal.Controls.Add(Me.GrpServicoCombo)
        Me.TabPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.TabPrincipal.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPrincipal.Size = New System.Drawing.Size(745, 316)
        Me.TabPrincipal.TabIndex = 0
        Me.TabPrincipal.Text = "Atendimento Médico"
        Me.TabPrincipal.UseVisualStyleBackColor = True
        '
        'GrpGridServicos
        '
        Me.GrpGridServicos.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrpGridServicos.Controls.Add(Me.DrgServicosAtendimento)
        Me.GrpGridServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpGridServicos.ForeColor = System.Drawing.Color.Maroon
        Me.GrpGridServicos.Location = New System.Drawing.Point(8, 68)
        Me.GrpGridServicos.Name = "GrpGridServicos"
        Me.GrpGridServicos.Size = New System.Drawing.Size(711, 240)
        Me.GrpGridServicos.TabIndex = 103
        Me.GrpGridServicos.TabStop = False
        Me.GrpGridServicos.Text = "Exames informados"
        '
        'DrgServicosAtendimento
        '
        Me.DrgServicosAtendimento.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DrgServicosAtendimento.AllowUserToAddRows = False
        Me.DrgServicosAtendimento.AllowUserToDeleteRows = False
        Me.DrgServicosAtendimento.AllowUserToResizeColumns = False
        Me.DrgServicosAtendimento.AllowUserToResizeRows = False
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DrgServicosAtendimento.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DrgServicosAtendimento.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DrgServicosAtendimento.BackgroundColor = System.Drawing.Color.White
        Me.DrgServicosAtendimento.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DrgServicosAtendimento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgServicosAtendimento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DrgServicosAtendimento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DrgServicosAtendimento.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DrgServicosAtendimento.DefaultCellStyle = DataGridViewCellStyle17
        Me.DrgServicosAtendimento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DrgServicosAtendimento.EnableHeadersVisualStyles = False
        Me.DrgServicosAtendimento.GridColor = System.Drawing.Color.Maroon
        Me.DrgServicosAtendimento.Location = New System.Drawing.Point(14, 19)
        Me.DrgServicosAtendimento.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DrgServicosAtendimento.MultiSelect = False
        Me.DrgServicosAtendimento.Name = "DrgServicosAtendimento"
        Me.DrgServicosAtendimento.ReadOnly = True
        Me.DrgServicosAtendimento.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DrgServicosAtendimento.RowTemplate.Height = 24
        Me.DrgServicosAtendimento.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgServicosAtendimento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DrgServicosAtendimento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DrgServicosAtendimento.ShowCellErrors = False
        Me.DrgServicosAtendimento.ShowCellToolTips = False
        Me.DrgServicosAtendimento.ShowEditingIcon = False
        Me.DrgServicosAtendimento.ShowRowErrors = False
        Me.DrgServicosAtendimento.Size = New System.Drawing.Size(684, 218)
        Me.DrgServicosAtendimento.TabIndex = 54
        '
        'GrpServicoInformado
        '
        Me.GrpServicoInformado.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrpServicoInformado.Controls.Add(Me.BtnImportarDespesas)
        Me.GrpServicoInformado.Controls.Add(Me.TxtCBHPM_auxiliar)
        Me.GrpServicoInformado.Controls.Add(Me.MskValorServico)
        Me.GrpServicoInformado.Controls.Add(Me.BtnAdicionarServico)
        Me.GrpServicoInformado.Controls.Add(Me.Label1)
        Me.GrpServicoInformado.Controls.Add(Me.BtnPesquisarServico)
        Me.GrpServicoInformado.Controls.Add(Me.TxtServico)
        Me.GrpServicoInformado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpServicoInformado.ForeColor = System.Drawing.Color.Maroon
        Me.GrpServicoInformado.Location = New System.Drawing.Point(10, 11)
        Me.GrpServicoInformado.Name = "GrpServicoInformado"
        Me.GrpServicoInformado.Size = New System.Drawing.Size(706, 46)
        Me.GrpServicoInformado.TabIndex = 104
        Me.GrpServicoInformado.TabStop = False
        Me.GrpServicoInformado.Text = "Informe o Exame/Procedimento realizado"
        '
        'BtnImportarDespesas
        '
        Me.BtnImportarDespesas.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnImportarDespesas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImportarDespesas.ForeColor = System.Drawing.Color.White
        Me.BtnImportarDespesas.Location = New System.Drawing.Point(610, 7)
        Me.BtnImportarDespesas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnImportarDespesas.Name = "BtnImportarDespesas"
        Me.BtnImportarDespesas.Size = New System.Drawing.Size(82, 34)
        Me.BtnImportarDespesas.TabIndex = 259
        Me.BtnImportarDespesas.Text = "Importar Despesas"
        Me.BtnImportarDespesas.UseVisualStyleBackColor = False
        Me.BtnImportarDespesas.Visible = False
        '
        'TxtCBHPM_auxiliar
        '
        Me.TxtCBHPM_auxiliar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCBHPM_auxiliar.Location = New System.Drawing.Point(645, -8)
        Me.TxtCBHPM_auxiliar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtCBHPM_auxiliar.MaxLength = 15
        Me.TxtCBHPM_auxiliar.Name = "TxtCBHPM_auxiliar"
        Me.TxtCBHPM_auxiliar.Size = New System.Drawing.Size(72, 22)
        Me.TxtCBHPM_auxiliar.TabIndex = 105
        Me.TxtCBHPM_auxiliar.Visible = False
        '
        'MskValorServico
        '
        Me.MskValorServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskValorServico.Location = New System.Drawing.Point(483, 13)
        Me.MskValorServico.Name = "MskValorServico"
        Me.MskValorServico.Size = New System.Drawing.Size(86, 26)
        Me.MskValorServico.TabIndex = 23
        Me.MskValorServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAdicionarServico
        '
        Me.BtnAdicionarServico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdicionarServico.Image = CType(resources.GetObject("BtnAdicionarServico.Image"), System.Drawing.Image)
        Me.BtnAdicionarServico.Location = New System.Drawing.Point(568, 11)
        Me.BtnAdicionarServico.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAdicionarServico.Name = "BtnAdicionarServico"
        Me.BtnAdicionarServico.Size = New System.Drawing.Size(33, 29)
        Me.BtnAdicionarServico.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(440, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Valor :"
        '
        'BtnPesquisarServico
        '
        Me.BtnPesquisarServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPesquisarServico.Image = CType(resources.GetObject("BtnPesquisarServico.Image"), System.Drawing.Image)
        Me.BtnPesquisarServico.Location = New System.Drawing.Point(405, 15)
        Me.BtnPesquisarServico.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPesquisarServico.Name = "BtnPesquisarServico"
        Me.BtnPesquisarServico.Size = New System.Drawing.Size(26, 24)
        Me.BtnPesquisarServico.TabIndex = 22
        Me.BtnPesquisarServico.UseVisualStyleBackColor = True
        '
        'TxtServico
        '
        Me.TxtServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServico.Location = New System.Drawing.Point(14, 17)
        Me.TxtServico.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtServico.Name = "TxtServico"
        Me.TxtServico.Size = New System.Drawing.Size(392, 22)
        Me.TxtServico.TabIndex = 21
        '
        'GrpServicoCombo
        '
        Me.GrpServicoCombo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrpServicoCombo.Controls.Add(Me.lblValor)
        Me.GrpServicoCombo.Controls.Add(Me.chkRegistraSomenteExames)
        Me.GrpServicoCombo.Controls.Add(Me.mskValor)
        Me.GrpServicoCombo.Controls.Add(Me.cmbProcedimento)
        Me.GrpServicoCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpServicoCombo.ForeColor = System.Drawing.Color.Maroon
        Me.GrpServicoCombo.Location = New System.Drawing.Point(8, 10)
        Me.GrpServicoCombo.Name = "GrpServicoCombo"
        Me.GrpServicoCombo.Size = New System.Drawing.Size(711, 113)
        Me.GrpServicoCombo.TabIndex = 105
        Me.GrpServicoCombo.TabStop = False
        Me.GrpServicoCombo.Text = "Serviço realizado"
        Me.GrpServicoCombo.Visible = False
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.Location = New System.Drawing.Point(538, 7)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(35, 15)
        Me.lblValor.TabIndex = 53
        Me.lblValor.Text = "Valor"
        '
        'chkRegistraSomenteExames
        '
        Me.chkRegistraSomenteExames.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chkRegistraSomenteExames.Location = New System.Drawing.Point(631, 15)
        Me.chkRegistraSomenteExames.Name = "chkRegistraSomenteExames"
        Me.chkRegistraSomenteExames.Size = New System.Drawing.Size(76, 37)
        Me.chkRegistraSomenteExames.TabIndex = 102
        Me.chkRegistraSomenteExames.Text = "somente exames"
        Me.chkRegistraSomenteExames.UseVisualStyleBackColor = True
        '
        'mskValor
        '
        Me.mskValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskValor.Location = New System.Drawing.Point(486, 24)
        Me.mskValor.Name = "mskValor"
        Me.mskValor.Size = New System.Drawing.Size(94, 26)
        Me.mskValor.TabIndex = 51
        Me.mskValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbProcedimento
        '
        Me.cmbProcedimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProcedimento.FormattingEnabled = True
        Me.cmbProcedimento.Location = New System.Drawing.Point(14, 24)
        Me.cmbProcedimento.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbProcedimento.Name = "cmbProcedimento"
        Me.cmbProcedimento.Size = New System.Drawing.Size(421, 28)
        Me.cmbProcedimento.Sorted = True
        Me.cmbProcedimento.TabIndex = 49
        '
        'TabExamesVinculados
        '
        Me.TabExamesVinculados.Controls.Add(Me.Label2)
        Me.TabExamesVinculados.Controls.Add(Me.MskTotalExamesVinculados)
        Me.TabExamesVinculados.Controls.Add(Me.DrgExamesVinculados)
        Me.TabExamesVinculados.Location = New System.Drawing.Point(4, 22)
        Me.TabExamesVinculados.Name = "TabExamesVinculados"
        Me.TabExamesVinculados.Size = New System.Drawing.Size(745, 316)
        Me.TabExamesVinculados.TabIndex = 3
        Me.TabExamesVinculados.Text = "Exames Vinculados"
        Me.TabExamesVinculados.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(427, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 15)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Total dos Exames Vinculados:"
        '
        'MskTotalExamesVinculados
        '
        Me.MskTotalExamesVinculados.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskTotalExamesVinculados.Location = New System.Drawing.Point(600, 277)
        Me.MskTotalExamesVinculados.Name = "MskTotalExamesVinculados"
        Me.MskTotalExamesVinculados.Size = New System.Drawing.Size(105, 31)
        Me.MskTotalExamesVinculados.TabIndex = 96
        Me.MskTotalExamesVinculados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DrgExamesVinculados
        '
        Me.DrgExamesVinculados.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DrgExamesVinculados.AllowUserToAddRows = False
        Me.DrgExamesVinculados.AllowUserToDeleteRows = False
        Me.DrgExamesVinculados.AllowUserToResizeRows = False
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DrgExamesVinculados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DrgExamesVinculados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DrgExamesVinculados.BackgroundColor = System.Drawing.Color.White
        Me.DrgExamesVinculados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DrgExamesVinculados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgExamesVinculados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DrgExamesVinculados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DrgExamesVinculados.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DrgExamesVinculados.DefaultCellStyle = DataGridViewCellStyle20
        Me.DrgExamesVinculados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DrgExamesVinculados.EnableHeadersVisualStyles = False
        Me.DrgExamesVinculados.GridColor = System.Drawing.Color.Maroon
        Me.DrgExamesVinculados.Location = New System.Drawing.Point(8, 21)
        Me.DrgExamesVinculados.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DrgExamesVinculados.MultiSelect = False
        Me.DrgExamesVinculados.Name = "DrgExamesVinculados"
        Me.DrgExamesVinculados.ReadOnly = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgExamesVinculados.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DrgExamesVinculados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DrgExamesVinculados.RowTemplate.Height = 24
        Me.DrgExamesVinculados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DrgExamesVinculados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DrgExamesVinculados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DrgExamesVinculados.ShowCellErrors = False
        Me.DrgExamesVinculados.ShowCellToolTips = False
        Me.DrgExamesVinculados.ShowEditingIcon = False
        Me.DrgExamesVinculados.ShowRowErrors = False
        Me.DrgExamesVinculados.Size = New System.Drawing.Size(707, 255)
        Me.DrgExamesVinculados.TabIndex = 55
        '
        'DatAtendimento
        '
        Me.DatAtendimento.Enabled = False
        Me.DatAtendimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatAtendimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatAtendimento.Location = New System.Drawing.Point(661, 246)
        Me.DatAtendimento.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatAtendimento.Name = "DatAtendimento"
        Me.DatAtendimento.Size = New System.Drawing.Size(94, 22)
        Me.DatAtendimento.TabIndex = 307
        '
        'LblDataAtendimento
        '
        Me.LblDataAtendimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDataAtendimento.Location = New System.Drawing.Point(433, 244)
        Me.LblDataAtendimento.Name = "LblDataAtendimento"
        Me.LblDataAtendimento.Size = New System.Drawing.Size(222, 19)
        Me.LblDataAtendimento.TabIndex = 308
        Me.LblDataAtendimento.Text = "Data do Atendimento:"
        Me.LblDataAtendimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PicPrestador
        '
        Me.PicPrestador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPrestador.Location = New System.Drawing.Point(425, 12)
        Me.PicPrestador.Name = "PicPrestador"
        Me.PicPrestador.Size = New System.Drawing.Size(65, 27)
        Me.PicPrestador.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrestador.TabIndex = 221
        Me.PicPrestador.TabStop = False
        '
        'PanAvaliacao
        '
        Me.PanAvaliacao.BackColor = System.Drawing.Color.White
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaCheia5)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaCheia4)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaCheia3)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaCheia2)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaCheia1)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaVazia5)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaVazia4)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaVazia3)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaVazia2)
        Me.PanAvaliacao.Controls.Add(Me.PicEstrelaVazia1)
        Me.PanAvaliacao.ForeColor = System.Drawing.Color.Crimson
        Me.PanAvaliacao.Location = New System.Drawing.Point(750, 36)
        Me.PanAvaliacao.Name = "PanAvaliacao"
        Me.PanAvaliacao.Size = New System.Drawing.Size(91, 17)
        Me.PanAvaliacao.TabIndex = 309
        '
        'PicEstrelaCheia5
        '
        Me.PicEstrelaCheia5.Image = CType(resources.GetObject("PicEstrelaCheia5.Image"), System.Drawing.Image)
        Me.PicEstrelaCheia5.Location = New System.Drawing.Point(70, 0)
        Me.PicEstrelaCheia5.Name = "PicEstrelaCheia5"
        Me.PicEstrelaCheia5.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaCheia5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaCheia5.TabIndex = 231
        Me.PicEstrelaCheia5.TabStop = False
        '
        'PicEstrelaCheia4
        '
        Me.PicEstrelaCheia4.Image = CType(resources.GetObject("PicEstrelaCheia4.Image"), System.Drawing.Image)
        Me.PicEstrelaCheia4.Location = New System.Drawing.Point(52, 0)
        Me.PicEstrelaCheia4.Name = "PicEstrelaCheia4"
        Me.PicEstrelaCheia4.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaCheia4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaCheia4.TabIndex = 230
        Me.PicEstrelaCheia4.TabStop = False
        '
        'PicEstrelaCheia3
        '
        Me.PicEstrelaCheia3.Image = CType(resources.GetObject("PicEstrelaCheia3.Image"), System.Drawing.Image)
        Me.PicEstrelaCheia3.Location = New System.Drawing.Point(35, 0)
        Me.PicEstrelaCheia3.Name = "PicEstrelaCheia3"
        Me.PicEstrelaCheia3.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaCheia3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaCheia3.TabIndex = 229
        Me.PicEstrelaCheia3.TabStop = False
        '
        'PicEstrelaCheia2
        '
        Me.PicEstrelaCheia2.Image = CType(resources.GetObject("PicEstrelaCheia2.Image"), System.Drawing.Image)
        Me.PicEstrelaCheia2.Location = New System.Drawing.Point(16, 0)
        Me.PicEstrelaCheia2.Name = "PicEstrelaCheia2"
        Me.PicEstrelaCheia2.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaCheia2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaCheia2.TabIndex = 228
        Me.PicEstrelaCheia2.TabStop = False
        '
        'PicEstrelaCheia1
        '
        Me.PicEstrelaCheia1.Image = CType(resources.GetObject("PicEstrelaCheia1.Image"), System.Drawing.Image)
        Me.PicEstrelaCheia1.Location = New System.Drawing.Point(0, 0)
        Me.PicEstrelaCheia1.Name = "PicEstrelaCheia1"
        Me.PicEstrelaCheia1.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaCheia1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaCheia1.TabIndex = 227
        Me.PicEstrelaCheia1.TabStop = False
        '
        'PicEstrelaVazia5
        '
        Me.PicEstrelaVazia5.Image = CType(resources.GetObject("PicEstrelaVazia5.Image"), System.Drawing.Image)
        Me.PicEstrelaVazia5.Location = New System.Drawing.Point(70, 0)
        Me.PicEstrelaVazia5.Name = "PicEstrelaVazia5"
        Me.PicEstrelaVazia5.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaVazia5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaVazia5.TabIndex = 226
        Me.PicEstrelaVazia5.TabStop = False
        '
        'PicEstrelaVazia4
        '
        Me.PicEstrelaVazia4.Image = CType(resources.GetObject("PicEstrelaVazia4.Image"), System.Drawing.Image)
        Me.PicEstrelaVazia4.Location = New System.Drawing.Point(52, 0)
        Me.PicEstrelaVazia4.Name = "PicEstrelaVazia4"
        Me.PicEstrelaVazia4.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaVazia4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaVazia4.TabIndex = 225
        Me.PicEstrelaVazia4.TabStop = False
        '
        'PicEstrelaVazia3
        '
        Me.PicEstrelaVazia3.Image = CType(resources.GetObject("PicEstrelaVazia3.Image"), System.Drawing.Image)
        Me.PicEstrelaVazia3.Location = New System.Drawing.Point(35, 0)
        Me.PicEstrelaVazia3.Name = "PicEstrelaVazia3"
        Me.PicEstrelaVazia3.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaVazia3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaVazia3.TabIndex = 224
        Me.PicEstrelaVazia3.TabStop = False
        '
        'PicEstrelaVazia2
        '
        Me.PicEstrelaVazia2.Image = CType(resources.GetObject("PicEstrelaVazia2.Image"), System.Drawing.Image)
        Me.PicEstrelaVazia2.Location = New System.Drawing.Point(16, 0)
        Me.PicEstrelaVazia2.Name = "PicEstrelaVazia2"
        Me.PicEstrelaVazia2.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaVazia2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaVazia2.TabIndex = 223
        Me.PicEstrelaVazia2.TabStop = False
        '
        'PicEstrelaVazia1
        '
        Me.PicEstrelaVazia1.Image = CType(resources.GetObject("PicEstrelaVazia1.Image"), System.Drawing.Image)
        Me.PicEstrelaVazia1.Location = New System.Drawing.Point(0, 0)
        Me.PicEstrelaVazia1.Name = "PicEstrelaVazia1"
        Me.PicEstrelaVazia1.Size = New System.Drawing.Size(18, 14)
        Me.PicEstrelaVazia1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstrelaVazia1.TabIndex = 222
        Me.PicEstrelaVazia1.TabStop = False
        '
        'FormAtendimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(899, 600)
        Me.Controls.Add(Me.GrpGuia)
        Me.Controls.Add(Me.grpStatus)
        Me.Controls.Add(Me.PanAvaliacao)
        Me.Controls.Add(Me.PicPrestador)
        Me.Controls.Add(Me.DatAtendimento)
        Me.Controls.Add(Me.LblDataAtendimento)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabAtendimento)
        Me.Controls.Add(Me.GrpUpload)
        Me.Controls.Add(Me.GrpResponsavel)
        Me.Controls.Add(Me.GrpMedico)
        Me.Controls.Add(Me.grpSenha)
        Me.Controls.Add(Me.GrpSenhaGerencial)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grpIdentificação)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAtendimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Atendimento"
        Me.GrpBiometria.ResumeLayout(False)
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIdentifica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpResponsavel.ResumeLayout(False)
        CType(Me.ViewResponsavel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpUpload.ResumeLayout(False)
        Me.GrpUpload.PerformLayout()
        CType(Me.PicBuscarArquivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSenha.ResumeLayout(False)
        Me.grpSenha.PerformLayout()
        Me.GrpMedico.ResumeLayout(False)
        CType(Me.AxGrFingerXCtrl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFechamentoHospitalar.ResumeLayout(False)
        Me.GrpFechamentoHospitalar.PerformLayout()
        Me.GrpOPME.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPrescricao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNFSe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNFSeVerde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrescricaoVerde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGuia.ResumeLayout(False)
        Me.GrpGuia.PerformLayout()
        CType(Me.PicAutorizacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSenhaGerencial.ResumeLayout(False)
        Me.GrpSenhaGerencial.PerformLayout()
        Me.grpStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdContribuintes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIdentificação.ResumeLayout(False)
        Me.grpEstatistica.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PicPessoa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAtendimento.ResumeLayout(False)
        Me.TabOdontologico.ResumeLayout(False)
        Me.TabOdontologico.PerformLayout()
        CType(Me.PicArcadaDentaria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHospitalar.ResumeLayout(False)
        CType(Me.DrgProcedimentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPrincipal.ResumeLayout(False)
        Me.GrpGridServicos.ResumeLayout(False)
        CType(Me.DrgServicosAtendimento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpServicoInformado.ResumeLayout(False)
        Me.GrpServicoInformado.PerformLayout()
        Me.GrpServicoCombo.ResumeLayout(False)
        Me.GrpServicoCombo.PerformLayout()
        Me.TabExamesVinculados.ResumeLayout(False)
        Me.TabExamesVinculados.PerformLayout()
        CType(Me.DrgExamesVinculados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrestador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanAvaliacao.ResumeLayout(False)
        CType(Me.PicEstrelaCheia5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaCheia4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaCheia3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaCheia2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaCheia1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaVazia5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaVazia4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaVazia3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaVazia2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstrelaVazia1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
