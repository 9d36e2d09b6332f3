Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

#Region "Pesquisas"

    ''' <summary>
    ''' Both search buttons clear BolPesquisaAvancada first, so an earlier advanced search does not
    ''' carry its mode into CarregaMatricula.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click, BtnPesquisaMatricula.Click
        BolPesquisaAvancada = False
        CarregaMatricula()
    End Sub

    Private Sub BtnPesquisaCPF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPesquisaCPF.Click
        'pesquisa somente pelo CPF informado
        CmbMatricula.Text = ""
        txtNome.Text = ""
        ' Because matricula and name were cleared just above, CarregaMatricula sees only the CPF
        ' among those three filters.
        BolPesquisaAvancada = False
        CarregaMatricula()
    End Sub

    Private Sub BtnPesquisaAvançada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPesquisaAvançada.Click
        'o primeiro clique abre os filtros (tipo de usuário, secretaria e cargo), o segundo pesquisa
        If Panel3.Height < CmbPesquisaCargo.Bottom Then
            Panel3.Height = CmbPesquisaCargo.Bottom + 6
            Panel3.BringToFront()
            Exit Sub
        End If
        ' The second click shrinks the panel back to just below this button, so the following
        ' click opens the filters again instead of searching.
        Panel3.Height = BtnPesquisaAvançada.Bottom + 6
        'a pesquisa avançada exibe a matricula no grid
        BolPesquisaAvancada = True
        CarregaMatricula()
    End Sub

    ''' <summary>
    ''' The same handler serves the matricula combo, so Enter or F3 in either control runs a simple
    ''' search.
    ''' </summary>
    Private Sub txtNome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNome.KeyDown, CmbMatricula.KeyDown
        'Enter ou F3 pesquisam conforme os filtros informados
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F3 Then
            BolPesquisaAvancada = False
            CarregaMatricula()
        End If
    End Sub

#End Region

#Region "Cadastro"

    Private Sub BtnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalvar.Click
        ' IdNovo stays 0 when the new id cannot be read, and that blocks the success message and
        ' the reload at the end.
        Dim IdNovo As Long

        ' A SelectedIndex of -1 means no user type was chosen. The save stops here before any
        ' connection is opened.
        If Trim(txtNome.Text) = "" Or Trim(CmbMatricula.Text) = "" Or cmbTipoUsuario.SelectedIndex = -1 Then
            MsgBox("Informe matricula, nome e tipo de usuário.")
            Exit Sub
        End If

        'toda alteração registra o motivo no histórico (tabela alteracao)
        If vbInsert Then
            StrMotivoAlteracao = "Inclusão de cadastro"
        Else
            StrMotivoAlteracao = InputBox("Informe o motivo da alteração:", "Alteração de cadastro")
            If Trim(StrMotivoAlteracao) = "" Then
                MsgBox("Alteração não realizada: informe o motivo.")
                Exit Sub
            End If
        End If

        'campos na ordem de @p1 a @p21; @p22 é o id_pessoa na alteração; @p23 e @p24 o login e o IP; @p25 e @p26 o bairro e a cidade
        Dim vetCampos() As Object = {Trim(CmbMatricula.Text), Trim(txtNome.Text), RetornaSituacao(cmbSituacao), IdDoCombo(cmbSituacaoAuxiliar),
            txtCPF.Text, txtRG.Text, txtEndereco.Text, txtTelefone.Text, txtCelular.Text, IIf(cmbSexo.SelectedIndex = 1, "F", IIf(cmbSexo.SelectedIndex = 0, "M", "")),
            IdDoCombo(cmbEstadoCivil), IdDoCombo(cmbTipoUsuario), IdDoCombo(CmbSecretaria), IdDoCombo(CmbCargo),
            IIf(CmbComunicacao.SelectedIndex < 0, "N", "NESW".Substring(Math.Max(CmbComunicacao.SelectedIndex, 0), 1)), DataDoCampo(DatNascimento), txtEmail.Text,
            DataDoCampo(DatGestante), Val(Replace(txtConsignacao.Text, ",", ".")), DataDoCampo(DatConsignacao), DataDoCampo(DatLiberaPericia), _Pessoa.Id}

        ' If the connection fails, nothing is written and no message is shown here.
        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If

        ' The explicit begin and commit group the person row and its history row on the same
        ' connection.
        Main._PG.Execute("begin", True)
        If vbInsert Then
            ' Concat appends login, IP, bairro and cidade after the 22 fields, so they land on
            ' @p23 to @p26. @p22, the id, is simply not referenced by the insert. Characters 12 to
            ' 16 of the timestamp text are HH:MM.
            Main._PG.Execute("insert into pessoas (matricula, nome, situacao, situacao_auxiliar, cpf, rg, endereco, telefone, num_celular, sexo, id_estado_civil, id_tipo_usuario, id_secretaria, id_cargo, tipo_comunicacao, dt_nascimento, email, dt_gestante, valor_consignacao, dt_consignacao, dt_libera_pericia, login, ip, bairro, cidade, dt_alteracao, hr_alteracao) " &
                             "values (@p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p23, @p24, @p25, @p26, current_date, substring(cast(current_timestamp as text) from 12 for 5))", True,
                             vetCampos.Concat({Main._u.Login, Main._t.ObtemEnderecoIP, txtBairro.Text, txtCidade.Text}).ToArray())
            ' lastval() gives the value most recently produced by a sequence in this session,
            ' which is read as the id of the row just inserted.
            drGeneric = Main._PG.DrQuery("select lastval()", True)
            If drGeneric.Read() Then
                IdNovo = drGeneric(0)
            End If
        Else
            ' An update keeps the loaded id, which both the history row and the reload below use.
            IdNovo = _Pessoa.Id
            Main._PG.Execute("update pessoas set matricula=@p1, nome=@p2, situacao=@p3, situacao_auxiliar=@p4, cpf=@p5, rg=@p6, endereco=@p7, telefone=@p8, num_celular=@p9, sexo=@p10, id_estado_civil=@p11, id_tipo_usuario=@p12, id_secretaria=@p13, id_cargo=@p14, " &
                             "tipo_comunicacao=@p15, dt_nascimento=@p16, email=@p17, dt_gestante=@p18, valor_consignacao=@p19, dt_consignacao=@p20, dt_libera_pericia=@p21, login=@p23, ip=@p24, bairro=@p25, cidade=@p26, dt_alteracao=current_date, hr_alteracao=substring(cast(current_timestamp as text) from 12 for 5) where id_pessoa=@p22", True,
                             vetCampos.Concat({Main._u.Login, Main._t.ObtemEnderecoIP, txtBairro.Text, txtCidade.Text}).ToArray())
        End If
        drGeneric = Nothing
        ' The history row is keyed by the person's id in id_usuario, and reativo is always 'N'
        ' here.
        Main._PG.Execute("insert into alteracao (id_usuario, motivo, reativo, login, ip, dt_alteracao, hr_alteracao) values (@p1, @p2, 'N', @p3, @p4, current_date, substring(cast(current_timestamp as text) from 12 for 5))", True,
                         IdNovo, StrMotivoAlteracao, Main._u.Login, Main._t.ObtemEnderecoIP)
        Main._PG.Execute("commit", True)
        Main._PG.Desconectar()

        ' Success needs both the data layer's RetornoExecute flag after these statements and a
        ' positive id. The form is then reloaded from the database with that id.
        If Main._PG.RetornoExecute And IdNovo > 0 Then
            MsgBox("Dados salvos com sucesso.")
            CarregaDadosContribuinte(IdNovo, False)
        End If
    End Sub

    Private Sub BtnExclui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExclui.Click
        ' An Id of 0 means no person is loaded on the form.
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um contribuinte")
            Exit Sub
        End If
        ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt does not
        ' delete.
        If MsgBox("Confirma a exclusão do contribuinte " & _Pessoa.Nome & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão de cadastro") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' A blank or cancelled reason stops the deletion before the database is touched.
        StrMotivoAlteracao = InputBox("Informe o motivo da exclusão:", "Exclusão de cadastro")
        If Trim(StrMotivoAlteracao) = "" Then
            MsgBox("Exclusão não realizada: informe o motivo.")
            Exit Sub
        End If

        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        Main._PG.Execute("begin", True)
        ' The history row is written first and embeds the matricula and name in its text, because
        ' the person row holding them is deleted in the same transaction.
        Main._PG.Execute("insert into alteracao (id_usuario, motivo, reativo, login, ip, dt_alteracao, hr_alteracao) values (@p1, @p2, 'N', @p3, @p4, current_date, substring(cast(current_timestamp as text) from 12 for 5))", True,
                         _Pessoa.Id, "Exclusão de cadastro (" & _Pessoa.Matricula & " - " & _Pessoa.Nome & "): " & StrMotivoAlteracao, Main._u.Login, Main._t.ObtemEnderecoIP)
        ' Fingerprints are deleted before the person row, so no digital rows remain for the
        ' removed id.
        Main._PG.Execute("delete from digital where id_pessoa=@p1", True, _Pessoa.Id)
        Main._PG.Execute("delete from pessoas where id_pessoa=@p1", True, _Pessoa.Id)
        Main._PG.Execute("commit", True)
        Main._PG.Desconectar()

        ' On success the global person reference is cleared and the form is reset through
        ' btnLimpar_Click.
        If Main._PG.RetornoExecute Then
            MsgBox("Contribuinte excluído com sucesso.")
            Main._gPessoa = Nothing
            btnLimpar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved here. The form is switched to insert mode for a dependent of the loaded
    ''' person, and BtnSalvar later writes the row.
    ''' </summary>
    Private Sub BtnSalvarDependente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalvarDependente.Click
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione o titular do novo dependente")
            Exit Sub
        End If

        'o dependente fica na matricula, secretaria e cargo do titular; os dados são salvos em BtnSalvar
        Dim StrMatriculaTitular As String = _Pessoa.Matricula
        ' When the loaded person has TipoUsuarioId 2, its own name is shown as the titular.
        ' Otherwise the NomeTitular it carries is used.
        Dim StrNomeTitular As String = IIf(_Pessoa.TipoUsuarioId = 2, _Pessoa.Nome, _Pessoa.NomeTitular)
        Dim IntSecretaria As Integer = _Pessoa.SecretariaId
        Dim IntCargo As Integer = _Pessoa.CargoId

        ' The titular's data was copied into locals above because _Pessoa.Inicializar runs here
        ' and the values are reapplied afterwards.
        InicializaBotoes()
        _Pessoa.Inicializar()
        ' vbInsert makes the next BtnSalvar run the insert branch.
        vbInsert = True
        vbInsercaoDependente = True

        ' The matricula, secretaria and cargo are fixed to the titular's, and their controls are
        ' disabled so they cannot be edited.
        CmbMatricula.Text = StrMatriculaTitular
        CmbMatricula.Enabled = False
        Main._t.PosicionaCombo(CmbSecretaria, IntSecretaria)
        Main._t.PosicionaCombo(CmbCargo, IntCargo)
        CmbSecretaria.Enabled = False
        CmbCargo.Enabled = False
        lblTitular.Visible = True
        lblTitular.Text = "Titular: " & StrNomeTitular

        TabControl1.SelectedTab = tabCadastro
        txtNome.Focus()
    End Sub

    ''' <summary>
    ''' O Id do item escolhido no combo, 0 quando nenhum item carregado do banco está selecionado.
    ''' </summary>
    Private Function IdDoCombo(ByVal combo As ComboBox) As Integer
        ' A missing selection fails the TypeOf test just like an item that is not ComboData, so
        ' both cases give 0.
        If TypeOf combo.SelectedItem Is ComboData Then
            Return CType(combo.SelectedItem, ComboData).Id
        End If
        Return 0
    End Function

    ''' <summary>
    ''' 01/01/1900 é a data deixada em branco (InicializaBotoes): gravada como nula.
    ''' </summary>
    Private Function DataDoCampo(ByVal campo As DateTimePicker) As Object
        ' Any year up to 1900 is stored as NULL. Otherwise only the date part is kept, so a value
        ' with a time of day is saved at midnight of that day.
        If campo.Value.Year <= 1900 Then
            Return DBNull.Value
        End If
        Return campo.Value.Date
    End Function

#End Region

#Region "Abas"

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Tab clicks do nothing until a person is loaded, because both queries depend on the
        ' loaded person's matricula.
        If _Pessoa.Id = 0 Then
            Exit Sub
        End If

        ' Lists every person sharing the matricula, ordered by user type and then by the second
        ' column, the name.
        If TabControl1.SelectedTab Is TabDependentes Then
            'pessoas da matricula
            GrdDependentes.DataSource = Main._PG.DsQuery("select id_pessoa as Codigo, to_ascii(nome,'LATIN1') as NOME, to_ascii(descricao,'LATIN1') as Tipo, dt_nascimento as Nascimento, situacao as Situacao " &
                                                         "from pessoas inner join tipo_usuario on id_tipo_usuario=id_tipo where matricula=@p1 order by id_tipo_usuario, 2", _Pessoa.Matricula).Tables(0)
        End If

        If TabControl1.SelectedTab Is TabProventos Then
            ' Only proventos of tipo 'T' are listed. Passing (0, 0) to CarregaContracheques shows
            ' every month's items at once.
            GrdProventos.DataSource = Main._PG.DsQuery("select ano as Ano, mes as Mes, valor as Valor from pessoas_proventos where matricula=@p1 and tipo='T' order by ano desc, mes desc", _Pessoa.Matricula).Tables(0)
            CarregaContracheques(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Os itens do contracheque da matricula no servidor de proventos; com ano 0, todos os meses.
    ''' </summary>
    Private Sub CarregaContracheques(ByVal IntAno As Integer, ByVal IntMes As Integer)
        ' Each call opens a separate ClsBancoNPG on a second connection string, distinct from
        ' Main._PG.
        Dim _PGTransp As New ClsBancoNPG(Main.StrConection_NPG_Transp, "", "")
        ' With @p2 = 0 the filter is off and every month is returned. Otherwise both the year and
        ' the month must match, so (Y, M) returns only that month's items.
        GrdTransparencia.DataSource = _PGTransp.DsQuery("SELECT ano_ref as Ano, mes_ref_item as Mes, cod_rubrica as Rubrica, descr_simulacao as Descricao, vl_pgto as Valor FROM portaldoservidor.contracheques " &
                                                        "WHERE Matr_Externa=@p1 and (@p2=0 or (ano_ref=@p2 and mes_ref_item=@p3)) order by ano_ref desc, mes_ref_item desc, cod_rubrica", _Pessoa.Matricula, IntAno, IntMes).Tables(0)
    End Sub

    Private Sub GrdProventos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdProventos.CellContentClick
        ' RowIndex -1 is a click on the column header.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        'detalhe do mês escolhido
        CarregaContracheques(GrdProventos.Rows(e.RowIndex).Cells(0).Value, GrdProventos.Rows(e.RowIndex).Cells(1).Value)
    End Sub

    Private Sub GrdDependentes_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdDependentes.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' The tab switches to the cadastro tab only when CarregaDadosContribuinte reports that the
        ' person was loaded.
        If CarregaDadosContribuinte(CLng(GrdDependentes.Rows(e.RowIndex).Cells(0).Value), False) Then
            TabControl1.SelectedTab = tabCadastro
        End If
    End Sub

    Private Sub GrdDependentes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdDependentes.KeyDown
        ' Enter on the current row behaves like a click on it.
        If e.KeyCode = Keys.Enter And Not GrdDependentes.CurrentRow Is Nothing Then
            If CarregaDadosContribuinte(CLng(GrdDependentes.CurrentRow.Cells(0).Value), False) Then
                TabControl1.SelectedTab = tabCadastro
            End If
        End If
    End Sub

#End Region

#Region "Documentos"

    ''' <summary>
    ''' Escolhe um PDF/JPG e grava para a pessoa como documento do tipo informado. Retorna o arquivo
    ''' gravado, "" quando nada foi gravado.
    ''' </summary>
    Private Function EnviaDocumento(ByVal IdTipo As Integer) As String
        ' The result stays "" on every early exit, so the caller's StrNew field is overwritten
        ' with "" when no person is loaded or the dialog is cancelled.
        EnviaDocumento = ""
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um contribuinte")
            Exit Function
        End If

        OpenFileDialog1.Title = "Selecione o documento"
        OpenFileDialog1.Filter = "PDF/JPG/JPEG files (*.pdf,*.jpg, *.jpeg)|*.pdf;*.jpg;*.jpeg"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Function
        End If

        ' The type code is kept in IdTipoUpload before the upload. The person's id is passed both
        ' as the linked record and as the last argument.
        IdTipoUpload = IdTipo
        ' On success the chosen path becomes the result, which the caller stores in its StrNew
        ' field.
        If Main._PG.InsereArquivoBinario(0, IdTipoUpload, _Pessoa.Id, OpenFileDialog1.FileName, Main.vnGlo_ModoAtual, Nothing, Main._u.Login, Main._t.ObtemEnderecoIP, Date.Now.ToShortDateString, Date.Now.ToShortTimeString, "A", _Pessoa.Id) Then
            EnviaDocumento = OpenFileDialog1.FileName
            MsgBox("Upload realizado com sucesso.")
            'recarrega para habilitar os botões Ver/Apagar do documento
            CarregaDadosContribuinte(_Pessoa.Id, False)
        Else
            MsgBox("Erro ao gravar o documento.")
        End If
    End Function

    ''' <summary>
    ''' Apaga, após confirmação, os documentos do tipo informado da pessoa; apagados, limpa o arquivo e
    ''' o id do documento na tela e desabilita os controles de ver e apagar.
    ''' </summary>
    Private Function ApagarDocumento(ByVal IdTipo As Integer, ByRef StrNew As String, ByRef IdUpload As Integer, ByVal ParamArray ctlDocumento() As Control) As Boolean
        ' Returns False when no person is loaded, when the user declines or when the connection
        ' fails.
        ApagarDocumento = False
        If _Pessoa.Id = 0 Then
            Exit Function
        End If
        If MsgBox("Confirma a exclusão do documento ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Apagar documento") <> MsgBoxResult.Yes Then
            Exit Function
        End If
        If Not Main._PG.Conectar(True) Then
            Exit Function
        End If
        ' Deletes every row of this type linked to the person with id_prestador 0, not a single
        ' document. The Execute result becomes the return value.
        ApagarDocumento = Main._PG.Execute("delete from upload where id_tabela_vinculada=@p1 and id_tipo_upload=@p2 and id_prestador=0", True, _Pessoa.Id, IdTipo)
        Main._PG.Desconectar()
        ' The ByRef arguments clear the caller's StrNew and IdUpload fields, and every control
        ' passed in is disabled.
        If ApagarDocumento Then
            MsgBox("Documento apagado com sucesso.")
            StrNew = ""
            IdUpload = 0
            For Each ctl As Control In ctlDocumento
                ctl.Enabled = False
            Next
        End If
    End Function

    ''' <summary>
    ''' Each upload button passes its own document type code, and the result goes into the StrNew
    ''' field for that type.
    ''' </summary>
    Private Sub BtnUploadRG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUploadRG.Click
        StrNew21 = EnviaDocumento(21)
    End Sub

    Private Sub BtnUploadCPF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUploadCPF.Click
        StrNew22 = EnviaDocumento(22)
    End Sub

    Private Sub BtnUploadEndereco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUploadEndereco.Click
        StrNew24 = EnviaDocumento(24)
    End Sub

    Private Sub BtnUploadCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUploadCargo.Click
        StrNew25 = EnviaDocumento(25)
    End Sub

    Private Sub BtnUploadEstadoCivil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUploadEstadoCivil.Click
        StrNew26 = EnviaDocumento(26)
    End Sub

    Private Sub BtnPesquisaFoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPesquisaFoto.Click
        StrNewFoto = EnviaDocumento(33)
    End Sub

    ''' <summary>
    ''' Each view button passes the same type code its upload button uses, so it opens that type's
    ''' document for the loaded person.
    ''' </summary>
    Private Sub BtnVerRG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerRG.Click
        Main.MostraDocumento(21, "", _Pessoa.Id)
    End Sub

    Private Sub BtnVerCPF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerCPF.Click
        Main.MostraDocumento(22, "", _Pessoa.Id)
    End Sub

    Private Sub btnVerEndereco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerEndereco.Click
        Main.MostraDocumento(24, "", _Pessoa.Id)
    End Sub

    Private Sub BtnVerCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerCargo.Click
        Main.MostraDocumento(25, "", _Pessoa.Id)
    End Sub

    Private Sub BtnVerEstadoCivil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerEstadoCivil.Click
        Main.MostraDocumento(26, "", _Pessoa.Id)
    End Sub

    Private Sub picPessoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPessoa.Click
        Main.MostraDocumento(33, "", _Pessoa.Id)
    End Sub

    ''' <summary>
    ''' Each delete button passes its type's StrNew and IdUpload fields by reference along with its
    ''' view and delete controls.
    ''' </summary>
    Private Sub BtnApagarRG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApagarRG.Click
        ApagarDocumento(21, StrNew21, IdUpload21, BtnVerRG, BtnApagarRG)
    End Sub

    Private Sub BtnApagarCPF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApagarCPF.Click
        ApagarDocumento(22, StrNew22, IdUpload22, BtnVerCPF, BtnApagarCPF)
    End Sub

    Private Sub BtnApagarEndereco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApagarEndereco.Click
        ApagarDocumento(24, StrNew24, IdUpload24, btnVerEndereco, BtnApagarEndereco)
    End Sub

    Private Sub BtnApagarCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApagarCargo.Click
        ApagarDocumento(25, StrNew25, IdUpload25, BtnVerCargo, BtnApagarCargo)
    End Sub

    Private Sub BtnApagarFoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApagarFoto.Click
        ' The photo is cleared only when the deletion succeeded.
        If ApagarDocumento(33, StrNewFoto, IdUpload33, picPessoa, BtnApagarFoto) Then picPessoa.Image = Nothing
    End Sub

#End Region

#Region "Botões de Impressão"

    ''' <summary>
    ''' Opens a web page built for the loaded person's id, passing the login encoded by CriptaLogin
    ''' from the current user's login and password.
    ''' </summary>
    Private Sub BtnGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGuia.Click
        Main.MostrarPaginaWeb("https://portal.example/php/formAutorizacao.php?id_pessoa=" & _Pessoa.Id & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

    Private Sub BtnFichaFuncional_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFichaFuncional.Click
        ' Uses the matricula instead of the person id, with the same encoded login.
        Main.MostrarPaginaWeb("https://portal.example/php/printFichaFuncional.php?matricula=" & _Pessoa.Matricula & "&print=Solsalia" & "&u=" & Main._s.CriptaLogin(Main._u.Login, Main._u.Senha), 1, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

    Private Sub BtnHistoricoValidacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHistoricoValidacao.Click
        ' Passes only the person id, with no encoded login, and uses mode 0 instead of 1.
        Main.MostrarPaginaWeb("http://portal.example/php/ajaxRelatorioValidacoes.php?id_pessoa=" & _Pessoa.Id, 0, "Solsalia - Visualizador de Documentos Eletrônicos", 0, 0)
    End Sub

#End Region

#Region "Comunicação"

    Private Sub PicCelular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCelular.Click
        ' Requires a loaded person and a non-blank phone before asking for the message.
        If _Pessoa.Id = 0 Or Trim(txtCelular.Text) = "" Then
            MsgBox("Selecione um contribuinte com celular informado.")
            Exit Sub
        End If
        Dim StrMensagem As String = InputBox("Informe a mensagem para o celular " & txtCelular.Text & ":", "Enviar SMS")
        If Trim(StrMensagem) = "" Then
            Exit Sub
        End If

        ' The client id and sender are set before Inicializa. If Inicializa returns False, the
        ' send is abandoned before the destination is set.
        _SMS.idCliente = 1
        _SMS.vsRemetente = Main._e.Nome
        If Not _SMS.Inicializa Then
            MsgBox("Provedor de SMS não configurado.")
            Exit Sub
        End If
        _SMS.vsDestino = Trim(txtCelular.Text)
        _SMS.vsMensagem = StrMensagem
        ' The person id is passed along with the send.
        If _SMS.EnviarMensagem(_Pessoa.Id) Then
            MsgBox("SMS enviado com sucesso.")
        Else
            MsgBox("Não foi possível enviar o SMS.")
        End If
    End Sub

    Private Sub PicEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicEmail.Click
        ' The only check on the address is that it contains "@".
        If _Pessoa.Id = 0 Or InStr(txtEmail.Text, "@") = 0 Then
            MsgBox("Selecione um contribuinte com email informado.")
            Exit Sub
        End If
        Dim StrMensagem As String = InputBox("Informe a mensagem para " & txtEmail.Text & ":", "Enviar Email")
        If Trim(StrMensagem) = "" Then
            Exit Sub
        End If

        Dim mail As New ClsMail("Pelrenor - Solsalia")
        mail.vsAssunto = "PELRENOR - Solsalia"
        mail.vbHTML = False
        ' The body is the typed message, a blank line, then a line with the matricula and name,
        ' each line break being CR and LF.
        mail.vsMensagem = StrMensagem & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Matricula " & _Pessoa.Matricula & ", " & _Pessoa.Nome & "." & Chr(13) & Chr(10) & " PELRENOR/Solsalia"
        mail.vbAutenticacaoSegura = True
        mail.vsEmail = Trim(txtEmail.Text)
        ' A failed send shows no message here.
        If mail.Enviar() Then
            MsgBox("Email enviado com sucesso.")
        End If
    End Sub

#End Region

#Region "Biometria"

    Private Sub AxGrFingerXCtrl1_ImageAcquired(ByVal sender As Object, ByVal e As AxGrFingerXLib._IGrFingerXCtrlEvents_ImageAcquiredEvent) Handles AxGrFingerXCtrl1.ImageAcquired
        ' Quality is reset to 0 before extraction, so an illegible capture leaves it at 0 and the
        ' consult button refuses to run.
        QualidadeDaDigital = 0
        IdSensor = e.idSensor
        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Avaliando digital"

        ' The raw image size, resolution and bytes from the event are set on Main._toolsSiFam.raw
        ' before ExtractTemplate is called.
        Main._toolsSiFam.WriteLog("Processando digital capturada", False)
        Main._toolsSiFam.raw.height = e.height
        Main._toolsSiFam.raw.width = e.width
        Main._toolsSiFam.raw.res = e.res
        Main._toolsSiFam.raw.img = e.rawImage
        Main._toolsSiFam.PrintBiometricDisplay(False, 0)

        'qualidade lida por BtnSalvarBiometria: 1 ruim, 2 média, 3 alta
        Select Case Main._toolsSiFam.ExtractTemplate()
            Case 0
                QualidadeDaDigital = 1
                Main._toolsSiFam.WriteLog("Digital extraída com Qualidade RUIM.", False)
            Case 1
                QualidadeDaDigital = 2
                Main._toolsSiFam.WriteLog("Digital extraída com Qualidade Média.", False)
            Case 2
                QualidadeDaDigital = 3
                Main._toolsSiFam.WriteLog("Digital extraída com Alta Qualidade.", False)
                ' Only a high-quality extraction redraws the biometric display with (True, -1).
                Main._toolsSiFam.PrintBiometricDisplay(True, -1)
            Case Else
                Main._toolsSiFam.WriteLog("Digital não capturada, Digital ilegível !", False)
        End Select
        ' A new capture invalidates any earlier identification.
        vbIdentificouDigital = False
    End Sub

    Private Sub BtnConsultaBiometria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConsultaBiometria.Click
        Dim vnEscore As Integer = 0
        Dim vnStatus As Integer

        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um paciente")
            Exit Sub
        End If
        ' Both 0 (nothing legible) and 1 (poor) are refused, so only medium or high quality
        ' captures are compared.
        If QualidadeDaDigital <= 1 Then
            MsgBox("Coloque o dedo no leitor: nenhuma digital legível foi capturada.")
            Exit Sub
        End If

        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        ' A positive status is treated as the id of the matching digital. vnEscore is read
        ' afterwards for the log and the message.
        vnStatus = Main._toolsSiFam.Identify(vnEscore, 1, _Pessoa.Id, _Pessoa.Menor12anos, _Pessoa.Matricula)
        Main._PG.Desconectar()

        If vnStatus > 0 Then
            vbIdentificouDigital = True
            idDigitalCapturada = vnStatus
            Main._t.AtualizaGridLog(ListBox1, "Digital identificada. ID = " & vnStatus & ". Escore = " & vnEscore & ".")
            ' Selects only the grid row whose ID equals the matched digital and deselects all the
            ' others.
            For Each vRow As DataGridViewRow In grdIdentifica.Rows
                vRow.Selected = (vRow.Cells(0).Value = vnStatus)
            Next
            MsgBox("Digital identificada. ID = " & vnStatus & ". Escore = " & vnEscore & ".")
        Else
            vbIdentificouDigital = False
            Main._t.AtualizaGridLog(ListBox1, "Digital não identificada. Escore = " & vnEscore & ".")
            MsgBox("Digital não identificada para " & _Pessoa.Nome & ".")
        End If
    End Sub

    Private Sub BtnExcluirTodasBiometrias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExcluirTodasBiometrias.Click
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um paciente")
            Exit Sub
        End If
        If MsgBox("Confirma a exclusão de todas as biometrias de " & _Pessoa.Nome & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Biometria") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        ' Removes every fingerprint of the person, then refreshes the grid and its count.
        Main._PG.Execute("delete from digital where id_pessoa=@p1", True, _Pessoa.Id)
        Main._PG.Desconectar()
        AtualizaBiometrias()
    End Sub

    Private Sub BtnReplicarBiometrias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReplicarBiometrias.Click
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um paciente")
            Exit Sub
        End If
        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        'copia as digitais para as outras pessoas de mesmo nome e nascimento (outras matriculas da pessoa)
        Main._PG.Execute("insert into digital (id_pessoa, template, login, ip, dt_alteracao, hr_alteracao) " &
                         "select p.id_pessoa, d.template, @p2, @p5, current_date, substring(cast(current_timestamp as text) from 12 for 5) from digital d, pessoas p " &
                         "where d.id_pessoa=@p1 and p.nome=@p3 and p.dt_nascimento=@p4 and p.id_pessoa<>@p1", True,
                         _Pessoa.Id, Main._u.Login, _Pessoa.Nome, _Pessoa.DataNascimento.Date, Main._t.ObtemEnderecoIP)
        Main._PG.Desconectar()
        If Main._PG.RetornoExecute Then
            MsgBox("Biometrias replicadas com sucesso.")
        End If
    End Sub

    Private Sub grdIdentifica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdIdentifica.KeyDown
        ' Exits unless the key is Delete and a row is current.
        If e.KeyCode <> Keys.Delete Or grdIdentifica.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If MsgBox("Confirma a exclusão da biometria " & grdIdentifica.CurrentRow.Cells(0).Value & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Biometria") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If
        ' id_pessoa is also filtered, so only a fingerprint of the loaded person can be removed.
        Main._PG.Execute("delete from digital where id_digital=@p1 and id_pessoa=@p2", True, grdIdentifica.CurrentRow.Cells(0).Value, _Pessoa.Id)
        Main._PG.Desconectar()
        AtualizaBiometrias()
    End Sub

    Private Sub AtualizaBiometrias()
        ' Clearing DataSource first forces the grid to rebuild from the new table.
        grdIdentifica.DataSource = Nothing
        grdIdentifica.DataSource = Main._PG.DsQuery("SELECT id_digital as ID,login as Login, dt_alteracao as Data, hr_alteracao as Hora FROM digital WHERE id_pessoa=@p1 order by id_digital desc ", _Pessoa.Id).Tables(0)
        grdIdentifica.Refresh()
        lblBiometrias.Text = "Biometrias existentes:" & grdIdentifica.Rows.Count
    End Sub

    ''' <summary>
    ''' Runs on both Closing and Closed, and does nothing when _toolsSiFam is Nothing.
    ''' </summary>
    Private Sub FormContribuinte_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closing, Me.Closed
        'encerra a captura do leitor biométrico
        If Not Main._toolsSiFam Is Nothing Then
            Main._toolsSiFam.FinalizeGrFinger(Me)
        End If
    End Sub

#End Region

End Class
