Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
End Class
