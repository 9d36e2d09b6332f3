Partial Class FormContribuinte
  Inherits System.Windows.Forms.Form

  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents cmbSituacaoAuxiliar As System.Windows.Forms.ComboBox
  Friend WithEvents cmbSituacao As System.Windows.Forms.ComboBox
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents DatConsignacao As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents txtConsignacao As System.Windows.Forms.TextBox
  Friend WithEvents lblDataCadastro As System.Windows.Forms.Label
  Friend WithEvents BtnUploadCargo As System.Windows.Forms.Button
  Friend WithEvents BtnBiometria As System.Windows.Forms.Button
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents tabCadastro As System.Windows.Forms.TabPage
  Friend WithEvents tabAcesso As System.Windows.Forms.TabPage
  Friend WithEvents GrpBiometria As System.Windows.Forms.GroupBox
  Friend WithEvents lblSenha As System.Windows.Forms.Label
  Public WithEvents picMain As System.Windows.Forms.PictureBox
  Friend WithEvents lblSituacao As System.Windows.Forms.Label
  Friend WithEvents BtnSalvarBiometria As System.Windows.Forms.Button
  Friend WithEvents grpSenhaConfirmacao As System.Windows.Forms.GroupBox
  Friend WithEvents btnValidaSenhaConfirmacao As System.Windows.Forms.Button
  Friend WithEvents mskSenhaConfirmacao As System.Windows.Forms.MaskedTextBox
  Friend WithEvents Panel5 As System.Windows.Forms.Panel
  Friend WithEvents CmbRegistroSolsalia As System.Windows.Forms.ComboBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
  Friend WithEvents BtnConsultaBiometria As System.Windows.Forms.Button
  Public WithEvents grdIdentifica As System.Windows.Forms.DataGridView
  Friend WithEvents BtnPesquisaFoto As System.Windows.Forms.Button
  Friend WithEvents lblBiometrias As System.Windows.Forms.Label
  Friend WithEvents TabDependentes As System.Windows.Forms.TabPage
  Public WithEvents GrdDependentes As DataGridView
  Public WithEvents GrdTransparencia As DataGridView
  Public WithEvents GrdProventos As DataGridView
End Class
