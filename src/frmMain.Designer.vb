<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuAtendimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCadastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalcãoDeAtendimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRelatorios = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDePacotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumoDePacotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspelhoDeNFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatórioDeExamesProcedimentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaCBHPMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GráficosDeAtendimentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutorizaçãoRemotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcaçãoOFFLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorreçõesEmProcedimentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadDeCredenciamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadPlanilhasFechamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PoolDeConexãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjustesEspeciaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesteEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesteSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebSitePELRENORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.panGrafico = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbMesGrafico = New System.Windows.Forms.ComboBox()
        Me.txtTotalAtendimentosGrafico = New System.Windows.Forms.TextBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BtnGoogleMaps = New System.Windows.Forms.Button()
        Me.BtnAnyDesk = New System.Windows.Forms.Button()
        Me.BtnAutoAjuda = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panGrafico.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAtendimento, Me.MnuCadastro, Me.BalcãoDeAtendimentoToolStripMenuItem, Me.MnuRelatorios, Me.OpçõesToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MnuAtendimento
        '
        Me.MnuAtendimento.Name = "MnuAtendimento"
        Me.MnuAtendimento.Size = New System.Drawing.Size(84, 20)
        Me.MnuAtendimento.Text = "Atendimento"
        '
        'MnuCadastro
        '
        Me.MnuCadastro.Name = "MnuCadastro"
        Me.MnuCadastro.Size = New System.Drawing.Size(66, 20)
        Me.MnuCadastro.Text = "Cadastro"
        '
        'BalcãoDeAtendimentoToolStripMenuItem
        '
        Me.BalcãoDeAtendimentoToolStripMenuItem.Name = "BalcãoDeAtendimentoToolStripMenuItem"
        Me.BalcãoDeAtendimentoToolStripMenuItem.Size = New System.Drawing.Size(141, 20)
        Me.BalcãoDeAtendimentoToolStripMenuItem.Text = "Balcão de Atendimento"
        '
        'MnuRelatorios
        '
        Me.MnuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultasToolStripMenuItem, Me.RegistroDePacotesToolStripMenuItem, Me.ResumoDePacotesToolStripMenuItem, Me.EspelhoDeNFToolStripMenuItem, Me.RelatórioDeExamesProcedimentosToolStripMenuItem, Me.TabelaCBHPMToolStripMenuItem, Me.ToolStripSeparator1, Me.GráficosDeAtendimentosToolStripMenuItem})
        Me.MnuRelatorios.Name = "MnuRelatorios"
        Me.MnuRelatorios.Size = New System.Drawing.Size(71, 20)
        Me.MnuRelatorios.Text = "Relatórios"
        '
        'ConsultasToolStripMenuItem
        '
        Me.ConsultasToolStripMenuItem.Name = "ConsultasToolStripMenuItem"
        Me.ConsultasToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ConsultasToolStripMenuItem.Text = "Consultas"
        '
        'RegistroDePacotesToolStripMenuItem
        '
        Me.RegistroDePacotesToolStripMenuItem.Name = "RegistroDePacotesToolStripMenuItem"
        Me.RegistroDePacotesToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.RegistroDePacotesToolStripMenuItem.Text = "Registro de Pacotes"
        Me.RegistroDePacotesToolStripMenuItem.Visible = False
        '
        'ResumoDePacotesToolStripMenuItem
        '
        Me.ResumoDePacotesToolStripMenuItem.Name = "ResumoDePacotesToolStripMenuItem"
        Me.ResumoDePacotesToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ResumoDePacotesToolStripMenuItem.Text = "Resumo de Pacotes"
        Me.ResumoDePacotesToolStripMenuItem.Visible = False
        '
        'EspelhoDeNFToolStripMenuItem
        '
        Me.EspelhoDeNFToolStripMenuItem.Name = "EspelhoDeNFToolStripMenuItem"
        Me.EspelhoDeNFToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.EspelhoDeNFToolStripMenuItem.Text = "Espelho de NF"
        '
        'RelatórioDeExamesProcedimentosToolStripMenuItem
        '
        Me.RelatórioDeExamesProcedimentosToolStripMenuItem.Name = "RelatórioDeExamesProcedimentosToolStripMenuItem"
        Me.RelatórioDeExamesProcedimentosToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.RelatórioDeExamesProcedimentosToolStripMenuItem.Text = "Relatório de Exames/Procedimentos"
        '
        'TabelaCBHPMToolStripMenuItem
        '
        Me.TabelaCBHPMToolStripMenuItem.Name = "TabelaCBHPMToolStripMenuItem"
        Me.TabelaCBHPMToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.TabelaCBHPMToolStripMenuItem.Text = "Tabela CBHPM"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(257, 6)
        '
        'GráficosDeAtendimentosToolStripMenuItem
        '
        Me.GráficosDeAtendimentosToolStripMenuItem.Name = "GráficosDeAtendimentosToolStripMenuItem"
        Me.GráficosDeAtendimentosToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.GráficosDeAtendimentosToolStripMenuItem.Text = "Gráficos de Atendimentos"
        '
        'OpçõesToolStripMenuItem
        '
        Me.OpçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutorizaçãoRemotaToolStripMenuItem, Me.MarcaçãoOFFLineToolStripMenuItem, Me.CorreçõesEmProcedimentosToolStripMenuItem, Me.AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem, Me.ToolStripSeparator2, Me.UploadDeCredenciamentoToolStripMenuItem, Me.UploadPlanilhasFechamentoToolStripMenuItem, Me.ToolStripSeparator3, Me.PoolDeConexãoToolStripMenuItem, Me.AjustesEspeciaisToolStripMenuItem, Me.TesteEmailToolStripMenuItem, Me.TesteSMSToolStripMenuItem})
        Me.OpçõesToolStripMenuItem.Name = "OpçõesToolStripMenuItem"
        Me.OpçõesToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.OpçõesToolStripMenuItem.Text = "Opções"
        '
        'AutorizaçãoRemotaToolStripMenuItem
        '
        Me.AutorizaçãoRemotaToolStripMenuItem.Enabled = False
        Me.AutorizaçãoRemotaToolStripMenuItem.Name = "AutorizaçãoRemotaToolStripMenuItem"
        Me.AutorizaçãoRemotaToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.AutorizaçãoRemotaToolStripMenuItem.Text = "Autorização Remota"
        '
        'MarcaçãoOFFLineToolStripMenuItem
        '
        Me.MarcaçãoOFFLineToolStripMenuItem.Name = "MarcaçãoOFFLineToolStripMenuItem"
        Me.MarcaçãoOFFLineToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.MarcaçãoOFFLineToolStripMenuItem.Text = "Marcação OFF-Line"
        '
        'CorreçõesEmProcedimentosToolStripMenuItem
        '
        Me.CorreçõesEmProcedimentosToolStripMenuItem.Name = "CorreçõesEmProcedimentosToolStripMenuItem"
        Me.CorreçõesEmProcedimentosToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CorreçõesEmProcedimentosToolStripMenuItem.Text = "Correções em Procedimentos"
        Me.CorreçõesEmProcedimentosToolStripMenuItem.Visible = False
        '
        'AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem
        '
        Me.AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem.Name = "AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem"
        Me.AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem.Text = "Alterar Ordem de Classificação de Exames/Procedimentos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(357, 6)
        '
        'UploadDeCredenciamentoToolStripMenuItem
        '
        Me.UploadDeCredenciamentoToolStripMenuItem.Name = "UploadDeCredenciamentoToolStripMenuItem"
        Me.UploadDeCredenciamentoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.UploadDeCredenciamentoToolStripMenuItem.Text = "Upload de Credenciamento"
        '
        'UploadPlanilhasFechamentoToolStripMenuItem
        '
        Me.UploadPlanilhasFechamentoToolStripMenuItem.Name = "UploadPlanilhasFechamentoToolStripMenuItem"
        Me.UploadPlanilhasFechamentoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.UploadPlanilhasFechamentoToolStripMenuItem.Text = "Upload Planilhas Fechamento"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(357, 6)
        '
        'PoolDeConexãoToolStripMenuItem
        '
        Me.PoolDeConexãoToolStripMenuItem.Checked = True
        Me.PoolDeConexãoToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PoolDeConexãoToolStripMenuItem.Name = "PoolDeConexãoToolStripMenuItem"
        Me.PoolDeConexãoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.PoolDeConexãoToolStripMenuItem.Text = "POOL de conexão ATIVO"
        '
        'AjustesEspeciaisToolStripMenuItem
        '
        Me.AjustesEspeciaisToolStripMenuItem.Name = "AjustesEspeciaisToolStripMenuItem"
        Me.AjustesEspeciaisToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.AjustesEspeciaisToolStripMenuItem.Text = "Ajustes Especiais"
        '
        'TesteEmailToolStripMenuItem
        '
        Me.TesteEmailToolStripMenuItem.Name = "TesteEmailToolStripMenuItem"
        Me.TesteEmailToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.TesteEmailToolStripMenuItem.Text = "Teste Email"
        '
        'TesteSMSToolStripMenuItem
        '
        Me.TesteSMSToolStripMenuItem.Name = "TesteSMSToolStripMenuItem"
        Me.TesteSMSToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.TesteSMSToolStripMenuItem.Text = "Teste SMS"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.WebSitePELRENORToolStripMenuItem, Me.TutorialSMSToolStripMenuItem, Me.SobreToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem3.Text = "Mensagens"
        '
        'WebSitePELRENORToolStripMenuItem
        '
        Me.WebSitePELRENORToolStripMenuItem.Name = "WebSitePELRENORToolStripMenuItem"
        Me.WebSitePELRENORToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.WebSitePELRENORToolStripMenuItem.Text = "WebSite PELRENOR"
        '
        'TutorialSMSToolStripMenuItem
        '
        Me.TutorialSMSToolStripMenuItem.Name = "TutorialSMSToolStripMenuItem"
        Me.TutorialSMSToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TutorialSMSToolStripMenuItem.Text = "Tutorial SMS"
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SobreToolStripMenuItem.Text = "Sobre"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 707)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(797, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Clique aqui para trocar de usuário"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(80, 20)
        Me.ToolStripSplitButton1.Text = "Prefeitura"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(85, 20)
        Me.ToolStripSplitButton2.Text = "Informática"
        '
        'panGrafico
        '
        Me.panGrafico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGrafico.BackColor = System.Drawing.Color.White
        Me.panGrafico.Controls.Add(Me.Label2)
        Me.panGrafico.Controls.Add(Me.cmbMesGrafico)
        Me.panGrafico.Controls.Add(Me.txtTotalAtendimentosGrafico)
        Me.panGrafico.Controls.Add(Me.Chart1)
        Me.panGrafico.Location = New System.Drawing.Point(12, 70)
        Me.panGrafico.Name = "panGrafico"
        Me.panGrafico.Size = New System.Drawing.Size(984, 630)
        Me.panGrafico.TabIndex = 2
        Me.panGrafico.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Atendimentos no mês / Total:"
        '
        'cmbMesGrafico
        '
        Me.cmbMesGrafico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMesGrafico.FormattingEnabled = True
        Me.cmbMesGrafico.Location = New System.Drawing.Point(170, 8)
        Me.cmbMesGrafico.Name = "cmbMesGrafico"
        Me.cmbMesGrafico.Size = New System.Drawing.Size(100, 21)
        Me.cmbMesGrafico.TabIndex = 1
        '
        'txtTotalAtendimentosGrafico
        '
        Me.txtTotalAtendimentosGrafico.Location = New System.Drawing.Point(280, 8)
        Me.txtTotalAtendimentosGrafico.Name = "txtTotalAtendimentosGrafico"
        Me.txtTotalAtendimentosGrafico.ReadOnly = True
        Me.txtTotalAtendimentosGrafico.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalAtendimentosGrafico.TabIndex = 2
        Me.txtTotalAtendimentosGrafico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.Location = New System.Drawing.Point(10, 40)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(964, 580)
        Me.Chart1.TabIndex = 3
        Me.Chart1.Text = "Chart1"
        '
        'BtnGoogleMaps
        '
        Me.BtnGoogleMaps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGoogleMaps.Location = New System.Drawing.Point(786, 0)
        Me.BtnGoogleMaps.Name = "BtnGoogleMaps"
        Me.BtnGoogleMaps.Size = New System.Drawing.Size(70, 24)
        Me.BtnGoogleMaps.TabIndex = 3
        Me.BtnGoogleMaps.Text = "Mapa"
        Me.BtnGoogleMaps.UseVisualStyleBackColor = True
        '
        'BtnAnyDesk
        '
        Me.BtnAnyDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAnyDesk.Location = New System.Drawing.Point(856, 0)
        Me.BtnAnyDesk.Name = "BtnAnyDesk"
        Me.BtnAnyDesk.Size = New System.Drawing.Size(70, 24)
        Me.BtnAnyDesk.TabIndex = 4
        Me.BtnAnyDesk.Text = "AnyDesk"
        Me.BtnAnyDesk.UseVisualStyleBackColor = True
        '
        'BtnAutoAjuda
        '
        Me.BtnAutoAjuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAutoAjuda.Location = New System.Drawing.Point(926, 0)
        Me.BtnAutoAjuda.Name = "BtnAutoAjuda"
        Me.BtnAutoAjuda.Size = New System.Drawing.Size(70, 24)
        Me.BtnAutoAjuda.TabIndex = 5
        Me.BtnAutoAjuda.Text = "Ajuda"
        Me.BtnAutoAjuda.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "Solsalia"
        '
        'PrintDocument1
        '
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.BtnAutoAjuda)
        Me.Controls.Add(Me.BtnAnyDesk)
        Me.Controls.Add(Me.BtnGoogleMaps)
        Me.Controls.Add(Me.panGrafico)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "Solsalia"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panGrafico.ResumeLayout(False)
        Me.panGrafico.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents RegistroDePacotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumoDePacotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CorreçõesEmProcedimentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panGrafico As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAtendimentosGrafico As System.Windows.Forms.TextBox
    Friend WithEvents cmbMesGrafico As System.Windows.Forms.ComboBox
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SobreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjustesEspeciaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents EspelhoDeNFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebSitePELRENORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadPlanilhasFechamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaCBHPMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutorizaçãoRemotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TutorialSMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatórioDeExamesProcedimentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadDeCredenciamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesteEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAtendimento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TesteSMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PoolDeConexãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnGoogleMaps As System.Windows.Forms.Button
    Friend WithEvents BtnAnyDesk As System.Windows.Forms.Button
    Friend WithEvents BtnAutoAjuda As System.Windows.Forms.Button
    Friend WithEvents BalcãoDeAtendimentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GráficosDeAtendimentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRelatorios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcaçãoOFFLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
