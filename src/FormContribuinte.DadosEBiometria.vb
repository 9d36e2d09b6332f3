Imports System.IO
Imports AxGrFingerXLib
Imports GrFingerXLib
Imports System.Uri
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Npgsql
Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

#Region "Carga Inicial"
    ''' <summary>
    ''' Loads the person through _Pessoa.CarregarPessoa and copies each property into the form's
    ''' controls. It returns True only after every step has run. When the load fails it returns
    ''' False before any control changes, so the caller keeps what is on screen. The grid click
    ''' checks that result before moving focus.
    ''' </summary>
    Private Function CarregaDadosContribuinte(ByVal IntPessoa As Long, Optional ByVal BolSomenteConsulta As Boolean = False) As Boolean
        Dim Result As Boolean = False
        If Not _Pessoa.CarregarPessoa(IntPessoa) Then
            Exit Function
        End If
        ' Sharing the loaded person through Main._gPessoa lets FormContribuinte_Load reopen this
        ' same record the next time the form loads, because Load only reads it when Id is above
        ' zero.
        Main._gPessoa = _Pessoa

        Dim dt As Date = _Pessoa.DataNascimento
        ' The age is the difference in years, minus one when this year's birthday has not yet
        ' come. For example, with a 30-year difference and a birthday next month, AddYears(30)
        ' lands after Today, so the label shows 29.
        lblIdade.Text = "Idade: " & CStr(Today.Year - dt.Year - If(dt.AddYears(Today.Year - dt.Year) > Today, 1, 0)) + " anos." & vbCr
        CmbMatricula.Text = _Pessoa.Matricula

        Try
            Dim imagemFoto As Byte()
            ' Document type 33 is read as a byte array and shown as the photo. Any failure, such
            ' as no document, empty bytes or data that is not an image, falls into the Catch and
            ' clears the picture.
            imagemFoto = Main.CarregaDocumentoGED(33, _Pessoa.Id)
            Dim msFoto As New MemoryStream(imagemFoto)
            picPessoa.Image = System.Drawing.Image.FromStream(msFoto)
        Catch
            picPessoa.Image = Nothing
        End Try

        Me.Refresh()


        ' The suspension notice only informs. Loading continues and the record is still shown.
        If _Pessoa.Situacao = "S" Then
            MsgBox("Contribuinte está suspenso.", MsgBoxStyle.Information, "Impossível prosseguir.")
        End If

        'carrega campos
        txtNome.Text = _Pessoa.Nome

        ' These indexes must keep the same order (A, S, T) as RetornaSituacao, which turns the
        ' index back into the letter used in searches. Any other letter leaves the previous
        ' selection in place.
        If _Pessoa.Situacao = "A" Then
            cmbSituacao.SelectedIndex = 0
        End If

        If _Pessoa.Situacao = "S" Then
            cmbSituacao.SelectedIndex = 1
        End If
        If _Pessoa.Situacao = "T" Then
            cmbSituacao.SelectedIndex = 2
        End If

        ' Only TipoUsuarioId 2 hides the titular line. Every other type shows the holder's name.
        If Not _Pessoa.TipoUsuarioId = 2 Then
            lblTitular.Visible = True
            lblTitular.Text = "Titular: " & _Pessoa.NomeTitular
        Else
            lblTitular.Visible = False
            lblTitular.Text = ""
        End If

        ' The auxiliary list depends on the current situation letter, so it is rebuilt for each
        ' person. Clearing it first keeps items from a previous person from piling up.
        cmbSituacaoAuxiliar.Items.Clear()
        Main._t.CarregaCombo(cmbSituacaoAuxiliar, "SELECT id_situacao_matricula, to_ascii(descricao,'LATIN1') as descricao FROM situacao_matricula where tipo ='" & Replace(_Pessoa.Situacao, "'", "''") & "' order by descricao ")

        ' Val turns the stored text into a number, and text that is not numeric gives 0 before the
        ' combo is positioned.
        Main._t.PosicionaCombo(cmbSituacaoAuxiliar, Val(_Pessoa.SituacaoAuxiliar))

        txtCPF.Text = _Pessoa.CPF
        txtRG.Text = _Pessoa.RG
        txtEndereco.Text = _Pessoa.Endereco
        txtBairro.Text = _Pessoa.Bairro
        txtCidade.Text = _Pessoa.Cidade
        txtTelefone.Text = _Pessoa.Telefone
        txtCelular.Text = _Pessoa.Celular
        ' Only "M" and "F" set an index. Any other value leaves the previous person's selection.
        If _Pessoa.Sexo = "M" Then
            cmbSexo.SelectedIndex = 0
        End If
        If _Pessoa.Sexo = "F" Then
            cmbSexo.SelectedIndex = 1
        End If

        Main._t.PosicionaCombo(cmbEstadoCivil, _Pessoa.EstadoCivilId)
        Main._t.PosicionaCombo(cmbTipoUsuario, _Pessoa.TipoUsuarioId)
        Main._t.PosicionaCombo(CmbSecretaria, _Pessoa.SecretariaId)
        Main._t.PosicionaCombo(CmbCargo, _Pessoa.CargoId)

        ' The letters N, E, S and W map to indexes 0 to 3. An unknown letter keeps the prior
        ' selection.
        If _Pessoa.TipoComunicacao = "N" Then
            CmbComunicacao.SelectedIndex = 0
        End If
        If _Pessoa.TipoComunicacao = "E" Then
            CmbComunicacao.SelectedIndex = 1
        End If
        If _Pessoa.TipoComunicacao = "S" Then
            CmbComunicacao.SelectedIndex = 2
        End If
        If _Pessoa.TipoComunicacao = "W" Then
            CmbComunicacao.SelectedIndex = 3
        End If
        ' A date equal to the default Date value means no birth date is stored. The picker then
        ' keeps whatever value it already holds.
        If Not _Pessoa.DataNascimento.ToShortDateString = "01/01/0001" Then
            DatNascimento.Value = _Pessoa.DataNascimento.ToShortDateString
        End If

        txtEmail.Text = _Pessoa.Email

        ' Choosing index 1 raises CmbRegistroSolsalia_SelectedIndexChanged, which enables the
        ' password groups and disables the biometric ones. Index 0 in the Else branch does the
        ' opposite. Only biometric mode lists the stored fingerprints.
        If _Pessoa.LiberaUsoPorSenha Then
            lblValidadeSenha.Visible = True
            DatValidadeSenha.Visible = True


            DatValidadeSenha.Value = _Pessoa.DataSenhaPessoa

            CmbRegistroSolsalia.SelectedIndex = 1

        Else
            lblValidadeSenha.Visible = False
            DatValidadeSenha.Visible = False
            CmbRegistroSolsalia.SelectedIndex = 0
            'Biometria

            grdIdentifica.DataSource = Nothing
            ' The fingerprint list is shown newest first, by id_digital descending. IntPessoa is a
            ' Long, so only digits go into the query.
            grdIdentifica.DataSource = Main._PG.DsQuery("SELECT id_digital as ID,login as Login, dt_alteracao as Data, hr_alteracao as Hora FROM digital WHERE id_pessoa= " & IntPessoa & " order by id_digital desc ").Tables(0)
            grdIdentifica.Refresh()
            lblBiometrias.Text = "Biometrias existentes:" & grdIdentifica.Rows.Count
        End If

        If _Pessoa.Sexo = "M" Then
            DatGestante.Visible = False
            Label18.Visible = False
        Else
            DatGestante.Visible = True
            Label18.Visible = True
        End If
        ' All three optional dates are reset to the blank placeholder before filling. Without
        ' this, a person without these dates would show the previous person's values.
        DatGestante.Value = "01/01/1900"
        DatConsignacao.Value = "01/01/1900"
        DatLiberaPericia.Value = "01/01/1900"

        If Not _Pessoa.DataGestante.ToShortDateString = "01/01/0001" Then
            DatGestante.Value = _Pessoa.DataGestante.ToShortDateString
        End If
        txtConsignacao.Text = _Pessoa.ValorConsignacao
        If Not _Pessoa.DataConsignacao.ToShortDateString = "01/01/0001" Then
            DatConsignacao.Value = _Pessoa.DataConsignacao.ToShortDateString
        End If
        If Not _Pessoa.DataLiberaçãoPericia.ToShortDateString = "01/01/0001" Then
            DatLiberaPericia.Value = _Pessoa.DataLiberaçãoPericia.ToShortDateString
        End If

        ' Each call returns the id of the stored document of that type, or zero when none exists.
        ' The blocks below enable a view button and a delete button only when the id is not zero.
        ' The numbers pair with buttons as the code shows: 33 with the photo controls.
        IdUpload21 = _Pessoa.VerificaDocumentoGED(21)
        IdUpload22 = _Pessoa.VerificaDocumentoGED(22)
        IdUpload26 = _Pessoa.VerificaDocumentoGED(26)
        IdUpload24 = _Pessoa.VerificaDocumentoGED(24)
        IdUpload25 = _Pessoa.VerificaDocumentoGED(25)
        IdUpload33 = _Pessoa.VerificaDocumentoGED(33)

        If IdUpload21 = 0 Then
            BtnVerRG.Enabled = False
        Else
            BtnVerRG.Enabled = True
        End If
        If IdUpload22 = 0 Then
            BtnVerCPF.Enabled = False
        Else
            BtnVerCPF.Enabled = True
        End If
        If IdUpload26 = 0 Then
            BtnVerEstadoCivil.Enabled = False
        Else
            BtnVerEstadoCivil.Enabled = True
        End If
        If IdUpload24 = 0 Then
            btnVerEndereco.Enabled = False
        Else
            btnVerEndereco.Enabled = True
        End If
        If IdUpload25 = 0 Then
            BtnVerCargo.Enabled = False
        Else
            BtnVerCargo.Enabled = True
        End If
        If IdUpload33 = 0 Then
            picPessoa.Enabled = False
        Else
            picPessoa.Enabled = True
        End If


        If IdUpload21 = 0 Then
            BtnApagarRG.Enabled = False
        Else
            BtnApagarRG.Enabled = True
        End If
        If IdUpload22 = 0 Then
            BtnApagarCPF.Enabled = False
        Else
            BtnApagarCPF.Enabled = True
        End If
        If IdUpload26 = 0 Then
            BtnApagarEstadoCivil.Enabled = False
        Else
            BtnApagarEstadoCivil.Enabled = True
        End If
        If IdUpload24 = 0 Then
            BtnApagarEndereco.Enabled = False
        Else
            BtnApagarEndereco.Enabled = True
        End If
        If IdUpload25 = 0 Then
            BtnApagarCargo.Enabled = False
        Else
            BtnApagarCargo.Enabled = True
        End If
        If IdUpload33 = 0 Then
            BtnApagarFoto.Enabled = False
        Else
            BtnApagarFoto.Enabled = True
        End If


        lblDataCadastro.Text = "Data do cadastro: xx/xx/xxxx ==> última atualização: xx/xx/xxxx, última VERIFICAÇÃO em: xx/xx/xxxx"

        ' At or after the newer cutoff the button turns green. Otherwise it turns red, and its
        ' tooltip shows the last recadastramento date when one after the older floor exists, or
        ' says there is no record.
        If _Pessoa.DataRecadastramento >= "2024-01-01" Then
            BtnSalvarRecadastramento.BackColor = Color.Green
            BtnSalvarRecadastramento.ForeColor = Color.White
        Else
            BtnSalvarRecadastramento.BackColor = Color.Red
            BtnSalvarRecadastramento.ForeColor = Color.White
            If _Pessoa.DataRecadastramento >= "2000-01-01" Then
                toolTip1.SetToolTip(BtnSalvarRecadastramento, "Último recadastramento : " & _Pessoa.DataRecadastramento)
            Else
                toolTip1.SetToolTip(BtnSalvarRecadastramento, "sem registro de recadastramento.")
            End If
        End If


        'a aba de dependentes ou de proventos aberta passa a mostrar a pessoa carregada
        TabControl1_Click(TabControl1, EventArgs.Empty)

        ' Setting vbInsert to False marks the form as editing an existing record. btnLimpar_Click
        ' sets it back to True for a new one.
        vbInsert = False
        Result = True
        ' The cursor is reset here because CarregaMatricula reaches its own reset only when rows
        ' were found.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
        Return Result
    End Function
#End Region
#Region "Senha"

    ''' <summary>
    ''' Reverses the mapping in CarregaDadosContribuinte: index 0 gives A, 1 gives S and 2 gives T.
    ''' Any other index, including -1 for no selection, returns an empty string.
    ''' </summary>
    Private Function RetornaSituacao(ByVal combo As ComboBox) As String
        Dim vl_msg As String = ""
        If combo.SelectedIndex = 0 Then
            vl_msg = "A"
        End If
        If combo.SelectedIndex = 1 Then
            vl_msg = "S"
        End If
        If combo.SelectedIndex = 2 Then
            vl_msg = "T"
        End If

        Return vl_msg
    End Function


#End Region
#Region "Controle de Formularios"
    ''' <summary>
    ''' The insert flag is set first, then the person object is cleared, then the controls. Focus
    ''' goes to the matricula so a new record can start there.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpar.Click
        vbInsert = True
        _Pessoa.Inicializar()
        InicializaBotoes()
        CmbMatricula.Focus()
    End Sub
#End Region
    ''' <summary>
    ''' The grid is hidden before loading. Focus moves only when CarregaDadosContribuinte reports
    ''' success. Cells(0) holds Codigo, the id_pessoa, which is converted to Long on the call.
    ''' </summary>
    Private Sub grdContribuintes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContribuintes.CellContentClick
        grdContribuintes.Visible = False
        If CarregaDadosContribuinte(grdContribuintes.CurrentRow.Cells(0).Value, False) = True Then
            CmbMatricula.Focus()
        End If
    End Sub

#Region "Pesquisas"

    ''' <summary>
    ''' Setting e.Handled to True at the end stops the TextBox from inserting the key itself, so
    ''' this handler builds the text alone. Only digits, up to MaxLength, and backspace change it.
    ''' FormataCPF reapplies the mask after each digit.
    ''' </summary>
    Private Sub txtCPFPesquisa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCPFPesquisa.KeyPress
        If IsNumeric(e.KeyChar) Then
            If txtCPFPesquisa.TextLength < txtCPFPesquisa.MaxLength Then
                txtCPFPesquisa.Text += e.KeyChar
                txtCPFPesquisa.SelectionStart = txtCPFPesquisa.TextLength

                Main._t.FormataCPF(txtCPFPesquisa)
            End If
        End If

        If e.KeyChar = vbBack Then
            If txtCPFPesquisa.Text.Length > 0 Then
                ' Backspace always removes the last character, whatever the caret position.
                txtCPFPesquisa.Text = txtCPFPesquisa.Text.Substring(0, txtCPFPesquisa.Text.Length - 1)
                txtCPFPesquisa.SelectionStart = Len(txtCPFPesquisa.Text) + 1
            End If
        End If
        e.Handled = True
    End Sub


#End Region


#Region "Botões de Impressão"


    ''' <summary>
    ''' Opens the document page for the loaded person, passing the login encoded by
    ''' Main._s.CriptaLogin. The numeric arguments to MostrarPaginaWeb vary between these buttons
    ''' and are passed through as they stand.
    ''' </summary>
    Private Sub BtnCENED_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCENED.Click
        Main.MostrarPaginaWeb("https://portal.example/php/formCENED.php?id_pessoa=" & _Pessoa.Id & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)

    End Sub

    ''' <summary>
    ''' vsRelatorio is set before Show, so the report form already has the report name when it
    ''' opens.
    ''' </summary>
    Private Sub BtnAtendimentos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAtendimentos.Click
        formRelatoriosCadastro.vsRelatorio = "Atendimentos"
        formRelatoriosCadastro.Show()
    End Sub

    Private Sub BtnHistoricoAlteracoes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHistoricoAlteracoes.Click
        Main.MostrarPaginaWeb("http://portal.example/php/ajaxRelatorioAlteracoes.php?id_pessoa=" & _Pessoa.Id, 0, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)

    End Sub

    Private Sub BtnHistoricoAutorizacoes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHistoricoAutorizacoes.Click
        Main.MostrarPaginaWeb("https://portal.example/php/ajaxViewFisioterapiaDados2.php?id_pessoa=" & _Pessoa.Id & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

    Private Sub BtnCarteirinha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCarteirinha.Click
        Main.MostrarPaginaWeb("https://portal.example/php/printVsCarteira.php?origem=sifam&id_pessoa=" & _Pessoa.Id & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub


    Private Sub BtnHistoricoCarteirinhas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHistoricoCarteirinhas.Click
        Main.MostrarPaginaWeb("https://portal.example/php/printVsCarteiraHistorico.php?origem=sifam&id_pessoa=" & _Pessoa.Id & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 0, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Main.MostrarPaginaWeb("https://portal.example/php/viewContribuinte.php?&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

#End Region


#Region "Captura de digital"

    ''' <summary>
    ''' An Id of 0 means no person is loaded. The external reader receives the person id, the login
    ''' and the current mode as space-separated arguments.
    ''' </summary>
    Private Sub BtnBiometria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBiometria.Click
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um paciente")
            Exit Sub
        End If

        Process.Start(Main.vsGlo_AppPath + "LeitorSolsalia.exe ", _Pessoa.Id & " " & Main._u.Login & " " & Main.vnGlo_ModoAtual)

    End Sub



    ''' <summary>
    ''' A quality of 1 or less blocks saving, and below 3 only warns before going on. The capture is
    ''' enrolled for this person and also for one other record with the same name and birth date.
    ''' The password is cleared when the first enrollment succeeds.
    ''' </summary>
    Private Sub BtnSalvarBiometria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalvarBiometria.Click

        Dim vl_info As Integer

        If QualidadeDaDigital <= 1 Then
            MsgBox("Digitais de baixa qualidade não são permitidas na gravação. A digital informada foi classificada como ruim, por favor colete novamente a digital.")
            Exit Sub
        End If
        If QualidadeDaDigital < 3 Then
            MsgBox("Para melhor resultado na hora da validação das consulta é importante que o cadastro da biometria seja com digitais de alta qualidade. A digital informada foi classificada como média, por favor verifique se não é possível tentar novamente e conseguir um biometria de alta qualidade, caso não seja possível é só prosseguir com o procedimento.")
        End If

        vl_info = 0

        ' Enroll returns the new fingerprint id. A value above zero is taken as success for the
        ' rest of this method.
        vl_info = _toolsSiFam.Enroll(1, _Pessoa.Id, _u.Login)


        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        Dim drOutraMatricula As NpgsqlDataReader
        Dim vl As Long
        ' The match looks for a different id_pessoa with the same name and birth date. Only the
        ' first row found is read.
        drOutraMatricula = Main._PG.DrQuery("SELECT id_pessoa,  to_ascii(nome,'LATIN1') as nome, matricula FROM pessoas WHERE nome='" & Replace(_Pessoa.Nome, "'", "''") & "' and dt_nascimento='" & Format(_Pessoa.DataNascimento, "yyyy/MM/dd ") & "' and id_pessoa <>" & _Pessoa.Id, True)

        If drOutraMatricula.HasRows Then
            drOutraMatricula.Read()
            ' vl stays 0 when no matching record exists, which decides the message at the end.
            vl = _toolsSiFam.Enroll(1, drOutraMatricula(0), _u.Login)
        End If
        Main._PG.Desconectar()


        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        ' Clearing both password columns switches the person away from password mode, and it
        ' happens only after a successful main enrollment.
        If vl_info > 0 Then Main._PG.Execute("update pessoas set solsalia_senha='', senha='' where id_pessoa=" & _Pessoa.Id, True)
        Main._PG.Desconectar()


        ' With both ids above zero, both are shown. With only the main one, an occurrence is
        ' logged instead of a message box.
        If vl_info > 0 Then
            If vl > 0 Then
                MsgBox("Digitais gravadas com Sucesso. IDs = " & vl_info & " e " & vl)
            Else
                _s.Ocorrencias("erro", "294", "clsAtnedimento", "EnviarNotificacao", "Digital cadastrada com sucesso. ID = " & vl_info, True, True, True, False, _Pessoa.Id, "")
            End If

            ' The grid is reloaded with the same query used when the person is loaded, so the new
            ' fingerprint appears at the top.
            grdIdentifica.DataSource = Nothing
            grdIdentifica.DataSource = Main._PG.DsQuery("SELECT id_digital as ID,login as Login, dt_alteracao as Data, hr_alteracao as Hora FROM digital WHERE id_pessoa= " & _Pessoa.Id & " order by id_digital desc ").Tables(0)
            grdIdentifica.Refresh()
            lblBiometrias.Text = "Biometrias existentes:" & grdIdentifica.Rows.Count


        Else
            MsgBox("Erro ao gravar digital. Digital não localizada.")
        End If

    End Sub

    Private Sub btnValidaSenha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidaSenha.Click
        mskSenhaConfirmacao.Focus()

    End Sub

    ''' <summary>
    ''' Both password fields must match, and on a mismatch only the first one is cleared. The update
    ''' and the delete run inside one transaction, so setting a password also removes every stored
    ''' fingerprint of the person.
    ''' </summary>
    Private Sub btnValidaSenhaConfirmacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidaSenhaConfirmacao.Click
        If _Pessoa.Id = 0 Then
            MsgBox("Informe um Paciente")
            Exit Sub
        End If

        If Not mskSenha.Text = mskSenhaConfirmacao.Text Then
            MsgBox("As Senhas informadas são diferentes !")
            mskSenha.Text = ""
            mskSenha.Focus()
            Exit Sub
        End If

        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If

        Main._PG.Execute("begin", True)
        Main._PG.Execute("update pessoas set senha='" & Replace(mskSenha.Text, "'", "''") & "', senha_data=current_date, solsalia_senha='S' where id_pessoa=" & _Pessoa.Id, True)
        Main._PG.Execute("delete from digital where id_pessoa=" & _Pessoa.Id, True)
        Main._PG.Execute("commit", True)

        ' Only the result read after the commit decides whether the in-memory password and the
        ' success message are updated.
        If Main._PG.RetornoExecute Then
            _Pessoa.SenhaDaPessoaNoBanco = mskSenha.Text
            MsgBox("Nova senha atualizada com sucesso ! ")
        End If

        Main._PG.Desconectar()
    End Sub

    ''' <summary>
    ''' Switching to biometric mode also clears both password fields, so typed text does not stay in
    ''' the disabled groups.
    ''' </summary>
    Private Sub CmbRegistroSolsalia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRegistroSolsalia.SelectedIndexChanged
        If CmbRegistroSolsalia.SelectedIndex = 1 Then ' 1 = senha 0 = Biometria
            grpSenha.Enabled = True
            grpSenhaConfirmacao.Enabled = True
            GrpBiometria.Enabled = False
            lblSenha.Visible = True
            BtnConsultaBiometria.Enabled = False
            BtnSalvarBiometria.Enabled = False
            lblSituacao.Visible = False

        Else
            lblSituacao.Visible = True
            mskSenha.Text = ""
            mskSenhaConfirmacao.Text = ""
            grpSenha.Enabled = False
            grpSenhaConfirmacao.Enabled = False
            GrpBiometria.Enabled = True
            lblSenha.Visible = False
            BtnConsultaBiometria.Enabled = True
            BtnSalvarBiometria.Enabled = True
        End If
    End Sub

#End Region

    'BIOMETRIA
    Private Sub AxGrFingerXCtrl1_SensorPlug(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorPlugEvent) Handles AxGrFingerXCtrl1.SensorPlug
        ' Capture starts as soon as the sensor is plugged. Any sensor whose id is not "File" is
        ' marked connected. With registration active, the reader is looked up by its key: an
        ' unknown key is inserted, and a known one stores its id in vnGlo_idLeitor.
        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "não conectado."
        ' StrSituacaoInicialLeitor keeps a copy of the label text each time the status is set
        ' here.
        StrSituacaoInicialLeitor = lblSituacao.Text
        lblSituacao.Refresh()

        Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: verificando leitor.", False)
        Me.AxGrFingerXCtrl1.CapStartCapture(e.idSensor)
        Try
            If Not e.idSensor = "File" Then
                'VERIFICAR SE DEVE REGISTRAR LEITOR

                lblSituacao.BackColor = Color.Green
                lblSituacao.ForeColor = Color.White
                lblSituacao.Text = "Conectado"
                StrSituacaoInicialLeitor = lblSituacao.Text
                Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: Conectado.", False)
                If BolLeitorBiometricoAtivado Then
                    If Main._PG.Conectar(True) Then
                        ' The key is trimmed and its quotes doubled the same way in both the
                        ' lookup and the insert, so a later plug finds the inserted row.
                        drGeneric = Main._PG.DrQuery("select id_leitor_biometrico from leitor_biometrico where chave='" & Replace(Trim(e.idSensor), "'", "''") & "'", True)
                        If Not drGeneric.HasRows Then

                            'CadastraLeitor
                            Main._PG.Execute("insert into leitor_biometrico (nome, chave, login, ip, dt_alteracao, hr_alteracao) values ('nome_" & Replace(Trim(e.idSensor), "'", "''") & "','" & Replace(Trim(e.idSensor), "'", "''") & "', '" & Replace(Main._u.Login, "'", "''") & "', '" & Main._t.ObtemEnderecoIP & "', CURRENT_DATE, '" & DateTime.Now.ToShortTimeString & "')", True)
                        Else
                            drGeneric.Read()
                            vnGlo_idLeitor = drGeneric(0)
                        End If
                    End If
                    ' Desconectar runs whether Conectar succeeded or not, and the Catch also
                    ' disconnects if anything inside throws.
                    Main._PG.Desconectar()

                    lblSituacao.Text = "Aguardando Digital"
                    Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: Aguardando Digital.", False)
                End If
            End If
        Catch
            Main._PG.Desconectar()

        End Try

        ' drGeneric is released after each plug event, so the next event starts without a reader.
        drGeneric = Nothing

    End Sub

    ''' <summary>
    ''' Capture stops for the unplugged sensor, the event is logged both to the file and to the
    ''' list, and the label turns red.
    ''' </summary>
    Private Sub AxGrFingerXCtrl1_SensorUnplug(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorUnplugEvent) Handles AxGrFingerXCtrl1.SensorUnplug

        GroupBox2.Text = "Status Leitor Biométrico " & e.idSensor
        Main._toolsSiFam.WriteLog("Leitor Biométrico " & e.idSensor & " Desconectado.", True)
        Me.AxGrFingerXCtrl1.CapStopCapture(e.idSensor)
        Main._t.AtualizaGridLog(ListBox1, "Leitor " & e.idSensor & " desconectado.")

        lblSituacao.BackColor = Color.Red
        lblSituacao.ForeColor = Color.White
        lblSituacao.Text = "Desconectado"

    End Sub

    ''' <summary>
    ''' Touching the sensor only updates the log list and the status label. Enrollment happens
    ''' later, in BtnSalvarBiometria_Click.
    ''' </summary>
    Private Sub AxGrFingerXCtrl1_FingerDown(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_FingerDownEvent) Handles AxGrFingerXCtrl1.FingerDown

        Main._t.AtualizaGridLog(ListBox1, "*** Digital capturada ***")

        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Digital Capturada"


    End Sub

    ''' <summary>
    ''' The label is set twice with nothing repainting in between, so only the final green
    ''' "Aguardando Digital" is visible.
    ''' </summary>
    Private Sub AxGrFingerXCtrl1_FingerUp(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_FingerUpEvent) Handles AxGrFingerXCtrl1.FingerUp

        Main._t.AtualizaGridLog(ListBox1, "Captura de digital encerrada")
        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Captura Encerrada"
        lblSituacao.BackColor = Color.Green
        lblSituacao.ForeColor = Color.White
        lblSituacao.Text = "Aguardando Digital"

    End Sub


End Class
