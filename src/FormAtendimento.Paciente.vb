Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form

#Region "Eventos do Formulário"

    ''' <summary>
    ''' Runs once when the form opens. It replaces Main._toolsSiFam with a reader object bound to
    ''' LogList, picMain and the fingerprint control, and fills cmbMedico from the provider query.
    ''' It then selects the user's provider and starts Timer1. It ends with LimpaNovoAtendimento, so
    ''' every field starts from the same empty state a Limpar click gives.
    ''' </summary>
    Friend Sub FormAtendimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        vbLoad = True
        'LEITOR BIOMÉTRICO DESTE FORMULÁRIO
        Main._toolsSiFam = New clsSiFam(LogList, picMain, AxGrFingerXCtrl1)

        'PRESTADORES QUE O USUÁRIO PODE REGISTRAR: O SEU E AQUELES DE QUE É RESPONSÁVEL FINANCEIRO (RETAGUARDA: TODOS)
        BolCarregandoComboInicial = True
        ' The items are rebuilt from scratch. The flag set just above stays true for the whole
        ' refill and is cleared right after the loop.
        cmbMedico.Items.Clear()
        ' @p1 is bound to the user's IdPrestador. When it is 0, the "@p1=0" term passes every row,
        ' so all providers are listed. Otherwise only the user's own row and the rows whose
        ' id_responsavel_financeiro equals it come back. For example, IdPrestador 7 lists provider
        ' 7 plus those with id_responsavel_financeiro 7. The rows are sorted by the ASCII-folded
        ' name (column 2).
        Dim dsMedicos As DataSet = _PG.DsQuery("SELECT id_prestador, to_ascii(nome,'LATIN1') as nome FROM prestador" &
                                               " WHERE @p1=0 or id_prestador=@p1 or id_responsavel_financeiro=@p1 ORDER BY 2", _u.IdPrestador)
        For Each dr As DataRow In dsMedicos.Tables(0).Rows
            ' Column 0 (id_prestador) becomes the item id and column 1 the visible name.
            ' BtnCorrigir later reads these ids to limit which attendances can be corrected.
            cmbMedico.Items.Add(New ComboData(dr(0), dr(1).ToString))
        Next
        BolCarregandoComboInicial = False
        'O PRESTADOR DO USUÁRIO JÁ VEM SELECIONADO, O QUE CONFIGURA O CONVENIADO (cmbMedico_SelectedIndexChanged)
        If cmbMedico.Items.Count > 0 Then
            ' IIf picks the user's own provider when IdPrestador is above 0, else IdGlo_Medico.
            ' For example, a user with IdPrestador 0 gets the combo positioned on IdGlo_Medico.
            _t.PosicionaCombo(cmbMedico, IIf(_u.IdPrestador > 0, _u.IdPrestador, IdGlo_Medico))
            ' If nothing matched, the first provider is chosen, but only when vnGlo_ModoAtual is
            ' not 0. In mode 0 the combo can stay with no selection.
            If cmbMedico.SelectedIndex = -1 And vnGlo_ModoAtual <> 0 Then cmbMedico.SelectedIndex = 0
        End If

        'RELÓGIO DE INATIVIDADE E PAINEL DO SUPERVISOR
        vdInicioConexao = Now
        vdTempoVerificacaoI = Now
        ' 10000 ms, so Timer1 ticks every ten seconds once enabled. It is disabled again in
        ' FormAtendimento_Closing.
        Timer1.Interval = 10000
        Timer1.Enabled = True

        ' Called last, after the provider is selected. This matters because LimpaNovoAtendimento
        ' reads oMedicoConveniado (Modo and Dentista) to decide whether to clear the principal
        ' service.
        LimpaNovoAtendimento()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so this profile check repeats on each
    ''' activation, not only at load. A registration-only profile gets the message and the form is
    ''' hidden, not closed.
    ''' </summary>
    Private Sub FormAtendimento_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Main._u.vbUsuarioCadastro Then
            MsgBox("Perfil de usuário sem acesso a este formulário")
            Me.Hide()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Timer1 is stopped before the fingerprint component is finalized, so no tick runs during
    ''' shutdown. FinalizeGrFinger is only called when a reader object exists.
    ''' </summary>
    Private Sub FormAtendimento_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        BolLeitorBiometricoAtivado = False
        If Not Main._toolsSiFam Is Nothing Then Main._toolsSiFam.FinalizeGrFinger(Me)
    End Sub

    'SENSOR CONECTADO (SensorPlug), PARA REINICIAR A CAPTURA
    Private StrIdSensor As String = ""

    Private Sub AxGrFingerXCtrl1_SensorPlug_Id(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorPlugEvent) Handles AxGrFingerXCtrl1.SensorPlug
        ' Keeps the id of the most recently plugged sensor. IniciaLeitor needs it to restart
        ' capture; while it is still empty, no capture is started.
        StrIdSensor = e.idSensor
    End Sub

    ''' <summary>
    ''' Builds a new clsSiFam each time, the same way Load does, replacing the previous one in
    ''' Main._toolsSiFam. Capture only begins if a SensorPlug event has already stored a sensor id.
    ''' </summary>
    Private Sub IniciaLeitor()
        'REINICIA O COMPONENTE BIOMÉTRICO E A CAPTURA DO SENSOR CONECTADO
        BolLeitorBiometricoAtivado = True
        Main._toolsSiFam = New clsSiFam(LogList, picMain, AxGrFingerXCtrl1)
        If StrIdSensor <> "" Then AxGrFingerXCtrl1.CapStartCapture(StrIdSensor)
    End Sub

    ''' <summary>
    ''' Clicking the status group is the manual way to restart the reader, for example after the
    ''' sensor was reconnected.
    ''' </summary>
    Private Sub grpStatus_Click(sender As Object, e As EventArgs) Handles grpStatus.Click
        IniciaLeitor()
    End Sub

#End Region

#Region "Novo Atendimento"

    ''' <summary>
    ''' Returns the form to its no-patient state. It is called from Load, from Limpar, after the
    ''' third wrong manager password, at the start of a correction, and after a no-show. Patient,
    ''' identification, hospital and service fields are all reset, and Gravar is always left
    ''' disabled.
    ''' </summary>
    Public Sub LimpaNovoAtendimento()
        'PACIENTE
        _Pessoa.Inicializar()
        CmbMatricula.Text = ""
        CmbMatricula.Enabled = True
        txtCPF.Text = ""
        lblPessoa.Text = ""
        rtbPessoa.Text = ""
        PicPessoa.Image = Nothing
        grdContribuintes.Visible = False
        grdIdentifica.DataSource = Nothing
        GrpResponsavel.Visible = False
        idResponsavelFinanceiro = 0
        IdResponsavelConsulta = 0
        vbResponsavelUsaDigital = False

        'IDENTIFICAÇÃO
        mskSenha.Text = ""
        grpSenha.Visible = False
        lblSenha.Visible = False
        MskSenhaGerencial.Text = ""
        GrpSenhaGerencial.Visible = False
        ' Resetting the counter here is what gives each new attendance three fresh
        ' manager-password attempts.
        IntContaTentativasSenhaGerencial = 0
        vbSenhaValidada = False
        vbIdentificouDigital = False
        vnContaDigitalRuim = 0
        vnContaDigitalNaoIdentificada = 0
        vnContaDigitalNaoLocalizada = 0
        TotalTentativasBiometricas = 0
        IdAutorizacaoRemota = 0
        TipoAutorizacaoRemota = ""
        vbModoBNI = False
        vbModoSMS = False
        vbModoQrCode = False

        'ATENDIMENTO
        BolCorrecao = False
        BolConsulta = False
        BolGravacao = False
        IdAtendimentoCorrecao = 0
        idGlo_MedicoOriginal = 0
        IntAutorizacaoHospitalar = 0
        bolUsouAutorizacao = False
        _Autorizacao.IntAutorizacao = 0
        GrpGuia.Visible = False
        LblGuia.Text = ""
        LblDataGuia.Text = ""
        dsHospitalar = Nothing
        ' Clears slots 0 through 5 of the hospital team ids.
        ' cmbMedicoHospitalar_SelectedIndexChanged writes slots 0 to 4, one per team combo.
        For i As Integer = 0 To 5
            idGlo_MedicoHospitalar(i) = 0
        Next
        For Each cmb As ComboBox In {cmbMedicoP1, cmbMedicoP2, cmbMedicoAux1, cmbMedicoAux2, cmbMedicoAnestesista}
            ' Setting SelectedIndex to -1 raises cmbMedicoHospitalar_SelectedIndexChanged for any
            ' combo whose index actually changes, which also writes 0 to its slot. The combos stay
            ' disabled until BtnAutorizacao_Click enables them.
            cmb.SelectedIndex = -1
            cmb.Enabled = False
        Next
        DatAlta.Value = Now
        DatBaixa.Value = Now
        txtArquivoDespesas.Text = ""
        GrpUpload.Visible = False
        chkRegistraSomenteExames.Checked = False
        MskDente.Text = ""
        ' Inicializar runs before IdAtendimento is set again on the next line. That order keeps
        ' the last saved attendance id through the reset, and BtnImprimir_Click depends on it.
        _Atendimento.Inicializar()
        ' o último atendimento gravado continua o do botão cancelar (CancelarAtendimento com 0)
        _Atendimento.IdAtendimento = IdUltimoAtendimento
        'NO PRONTO ATENDIMENTO E NO ODONTOLÓGICO O SERVIÇO PRINCIPAL É ESCOLHIDO A CADA ATENDIMENTO
        If Not oMedicoConveniado Is Nothing AndAlso (oMedicoConveniado.Modo = 4 Or oMedicoConveniado.Dentista) Then
            ' Only in mode 4 or for a dentist are the principal combos and values cleared and
            ' _ServicoPrincipal replaced. In every other mode, the previous principal service and
            ' its value carry over into the next attendance.
            cmbProcedimento.SelectedIndex = -1
            CmbProcedimentosOdontologicos.SelectedIndex = -1
            mskValor.Text = ""
            MskValorOdontologico.Text = ""
            _ServicoPrincipal = New ClsServico
        End If
        ' Copies the principal value, kept or replaced above, into the attendance before
        ' LimpaServicos recomputes mskTotal from TotalAtendimento.
        _Atendimento.ValorServicoPrincipal = _ServicoPrincipal.Valor
        LimpaServicos()

        ' The button is only re-enabled by an identification path (password, SMS, QrCode, remote
        ' authorization), by a hospital guide, or by a correction.
        BtnGravar.Enabled = False
        If CmbMatricula.CanFocus Then CmbMatricula.Focus()
    End Sub

    ''' <summary>
    ''' Empties the item entry fields and the grid rows, calls _Atendimento.InicializaGrid, and only
    ''' then refreshes mskTotal. The total shown therefore reflects the state after the grid reset.
    ''' </summary>
    Private Sub LimpaServicos()
        idServicoInformado = 0
        TxtServico.Text = ""
        ' Re-enables the service search in case it was disabled, so the next attendance can add
        ' items again.
        TxtServico.Enabled = True
        BtnPesquisarServico.Enabled = True
        MskValorServico.Text = ""
        TxtCBHPM_auxiliar.Text = ""
        DrgProcedimentos.Visible = False
        DrgServicosAtendimento.Rows.Clear()
        _Atendimento.InicializaGrid()
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
    End Sub

    Private Sub BtnLimpar_Click(sender As Object, e As EventArgs) Handles BtnLimpar.Click
        LimpaNovoAtendimento()
    End Sub

    Private Sub InicializaBotaoGravar()
        ' With no patient loaded (Id 0), the button is forced off and the tooltip is left
        ' unchanged.
        If _Pessoa.Id = 0 Then
            BtnGravar.Enabled = False
            Exit Sub
        End If
        'SENHA VENCIDA (DE ANO ANTERIOR OU NUNCA DATADA) PRECISA SER REVALIDADA AO GRAVAR
        If Not (_s.DataServidor.Year >= 1900) Then _s.Controle_Manager("")
        ' The password counts as due when its date falls in an earlier calendar year than the
        ' server date. Even a date on the last day of the previous year qualifies, and an undated
        ' password (year 1) always does. In that case Gravar is labelled "Revalidar Senha".
        If lblSenha.Visible And _Pessoa.DataSenhaPessoa.Year < _s.DataServidor.Year Then
            toolTip1.SetToolTip(BtnGravar, "Revalidar Senha")
        Else
            toolTip1.SetToolTip(BtnGravar, "Gravar Atendimento")
        End If
        'COM SENHA O PRIMEIRO CLIQUE EM GRAVAR ABRE A CAIXA DE SENHA; A DIGITAL HABILITA O BOTÃO AO SER IDENTIFICADA
        If lblSenha.Visible Or vbModoOFFLine Or vbModoSMS Or vbModoQrCode Or IdAutorizacaoRemota > 0 Or BolCorrecao Then
            BtnGravar.Enabled = True
        End If
    End Sub

#End Region

#Region "Paciente"

    ''' <summary>
    ''' Pesquisa as pessoas pela condição (com o valor em @p1): uma só é carregada, várias vão para
    ''' grdContribuintes para escolha.
    ''' </summary>
    Private Function PesquisaPaciente(StrCondicao As String, vsValor As String) As Boolean
        Dim dsPessoas As DataSet
        ' The list is hidden first so a list from an earlier search never stays on screen over a
        ' new result.
        grdContribuintes.Visible = False
        ' StrCondicao is placed as is into the WHERE clause, and vsValor is bound as @p1, so
        ' callers must write their condition against @p1. The left join keeps people who have no
        ' matching tipo_usuario row; their Tipo comes back empty.
        dsPessoas = _PG.DsQuery("SELECT id_pessoa as Codigo, to_ascii(nome,'LATIN1') as Nome, to_ascii(descricao,'LATIN1') as Tipo, situacao as Situacao, matricula as Matricula" &
                                " FROM pessoas left join tipo_usuario on id_tipo_usuario=id_tipo WHERE " & StrCondicao & " ORDER BY 2", vsValor)
        ' Zero rows shows a message and returns False. One row is loaded at once and
        ' CarregaPaciente's result is returned. Several rows fill the picker and return True, even
        ' though no patient is loaded yet.
        If dsPessoas.Tables(0).Rows.Count = 0 Then
            MsgBox("Nenhum contribuinte foi localizado !" + vbCr + vbCr + "Por favor verifique o valor informado.")
            Return False
        ElseIf dsPessoas.Tables(0).Rows.Count = 1 Then
            Return CarregaPaciente(CInt(dsPessoas.Tables(0).Rows(0).Item(0)), True)
        End If
        grdContribuintes.DataSource = dsPessoas.Tables(0)
        grdContribuintes.Visible = True
        grdContribuintes.BringToFront()
        ' Column 0 is Codigo. Both grid handlers read Cells(0) of the current row as the id_pessoa
        ' to load.
        grdContribuintes.Columns(0).Width = 50
        grdContribuintes.Focus()
        Return True
    End Function

    Friend Function PesquisaMatricula() As Boolean
        ' A blank matrícula returns False without touching the current identification.
        If Trim(CmbMatricula.Text) = "" Then Return False
        ' Clears the previous identification before searching, so flags from another patient
        ' cannot enable Gravar for this one.
        LimpaIdentificacao()
        ' Both sides are trimmed text, so a typed " 123 " becomes "123" and matches a numeric
        ' matrícula 123.
        Return PesquisaPaciente("trim(cast(matricula as text))=@p1", Trim(CmbMatricula.Text))
    End Function

    ''' <summary>
    ''' Carrega o paciente escolhido, mostra-o e inicia a identificação que ele usa (senha ou digital).
    ''' </summary>
    Friend Function CarregaPaciente(IdPessoa As Integer, vbIdentificar As Boolean) As Boolean
        Dim dsPendente As DataSet
        ' Loads one person by id, fills the labels and photo, and rejects suspended people. When
        ' vbIdentificar is True, it also finds a pending attendance, offers guardians for children
        ' under 12, starts password or fingerprint identification, and sets the Gravar button.
        grdContribuintes.Visible = False
        ' Clears the identification flags and IdAtendimentoPendente before loading, so nothing
        ' from the previous patient survives.
        LimpaIdentificacao()
        If Not _Pessoa.CarregarPessoa(IdPessoa) Then
            MsgBox("Contribuinte não localizado.")
            Return False
        End If
        CmbMatricula.Text = _Pessoa.Matricula
        lblPessoa.Text = _Pessoa.Nome
        rtbPessoa.Text = "Matrícula: " & _Pessoa.Matricula & vbLf &
                         "Titular: " & _Pessoa.NomeTitular & vbLf &
                         "Nascimento: " & _Pessoa.DataNascimento.ToShortDateString & vbLf &
                         "Celular: " & _Pessoa.Celular
        Try
            ' Document code 33 is the same code PicPessoa_Click opens. Any exception, such as no
            ' stored document or bytes that are not an image, just leaves the picture empty.
            PicPessoa.Image = Image.FromStream(New IO.MemoryStream(CarregaDocumentoGED(33, _Pessoa.Id)))
        Catch ex As Exception
            PicPessoa.Image = Nothing
        End Try

        ' For a suspended person ("S"), _Pessoa is reset and False is returned. The labels filled
        ' above are left as they are.
        If _Pessoa.Situacao = "S" Then
            MsgBox("A matricula informada está SUSPENSA !")
            _Pessoa.Inicializar()
            BtnGravar.Enabled = False
            Return False
        End If
        ' BtnCorrigir passes False. It gets the display and the suspension check but skips the
        ' pending search, guardian choice and identification start.
        If Not vbIdentificar Then Return True

        'ATENDIMENTO PENDENTE DESTE PACIENTE COM ESTE PRESTADOR, A SER COMPLEMENTADO
        dsPendente = _PG.DsQuery("SELECT id_atendimento FROM atendimento WHERE id_pessoa=@p1 and id_medico=@p2 and situacao='P' ORDER BY 1 DESC", _Pessoa.Id, oMedicoConveniado.Id)
        ' ORDER BY 1 DESC puts the highest id first, so only the most recent pending attendance
        ' with this provider is kept. BtnNaoCompareceu_Click closes that one.
        If dsPendente.Tables(0).Rows.Count > 0 Then _Atendimento.IdAtendimentoPendente = dsPendente.Tables(0).Rows(0).Item(0)

        'MENORES DE 12 ANOS: ESCOLHA DO RESPONSÁVEL
        If _Pessoa.Menor12anos Then CarregaResponsaveis()

        ' Password identification takes precedence. Without it, the reader starts only when not
        ' offline; offline with no password starts nothing here.
        If _Pessoa.LiberaUsoPorSenha Then
            lblSenha.Visible = True
            grpSenha.Visible = True
            grpSenha.BringToFront()
            mskSenha.Text = ""
            mskSenha.Focus()
        ElseIf Not vbModoOFFLine Then
            'IDENTIFICAÇÃO PELA DIGITAL
            IniciaLeitor()
            lblSituacao.Text = "Aguardando Digital"
        End If
        ' With lblSenha now visible, InicializaBotaoGravar enables Gravar, and the first click
        ' then opens the password box.
        InicializaBotaoGravar()
        Return True
    End Function

    ''' <summary>
    ''' Resets only the password and fingerprint state and the pending id. SMS, QrCode and remote
    ''' authorization fields are reset only by LimpaNovoAtendimento.
    ''' </summary>
    Private Sub LimpaIdentificacao()
        vbSenhaValidada = False
        vbIdentificouDigital = False
        lblSenha.Visible = False
        grpSenha.Visible = False
        mskSenha.Text = ""
        BtnGravar.Enabled = False
        _Atendimento.IdAtendimentoPendente = 0
    End Sub

    Private Sub CmbMatricula_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbMatricula.KeyDown
        If e.KeyCode = Keys.Enter Then PesquisaMatricula()
    End Sub

    Private Sub btnMatricula_Click(sender As Object, e As EventArgs) Handles btnMatricula.Click
        PesquisaMatricula()
    End Sub

    Private Sub txtCPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCPF.KeyPress
        ' Digits are always appended at the end, whatever the caret position, and only while below
        ' MaxLength. FormataCPF then runs on the whole text.
        If IsNumeric(e.KeyChar) Then
            If txtCPF.TextLength < txtCPF.MaxLength Then
                txtCPF.Text += e.KeyChar
                txtCPF.SelectionStart = txtCPF.TextLength
                Main._t.FormataCPF(txtCPF)
            End If
        End If
        If e.KeyChar = vbBack Then
            If txtCPF.Text.Length > 0 Then
                ' Backspace removes the last character whatever the caret position, mirroring how
                ' digits are appended.
                txtCPF.Text = txtCPF.Text.Substring(0, txtCPF.Text.Length - 1)
                txtCPF.SelectionStart = Len(txtCPF.Text) + 1
            End If
        End If
        'ENTER PESQUISA PELO CPF (SEPARADORES QUAISQUER, COMO EM FormContribuinte)
        If e.KeyChar = vbCr Then
            ' Enter only searches when ValidaCPF accepts the text; otherwise nothing is queried.
            If Not Main._t.ValidaCPF(txtCPF.Text) Then
                MsgBox("CPF inválido !")
            Else
                ' Dots and hyphens are stripped, and the digits are laid into the "###_###_###_##"
                ' mask. In the LIKE pattern, each underscore matches any one character, which is
                ' what lets a stored CPF with any separators match.
                PesquisaPaciente("trim(cpf) like @p1", Main._t.FormataString("###_###_###_##", Replace(Replace(txtCPF.Text, ".", ""), "-", "")))
            End If
        End If
        ' Every key is marked handled, so the TextBox never inserts characters itself; the text
        ' changes only through the code above.
        e.Handled = True
    End Sub

    Private Sub grdContribuintes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdContribuintes.CellContentClick
        ' Loads the person from column 0 of the chosen row, with identification started.
        CarregaPaciente(CInt(grdContribuintes.CurrentRow.Cells(0).Value), True)
    End Sub

    Private Sub grdContribuintes_KeyDown(sender As Object, e As KeyEventArgs) Handles grdContribuintes.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter handled stops the grid from moving to the next row, so CurrentRow is
            ' still the row the user picked.
            e.Handled = True
            CarregaPaciente(CInt(grdContribuintes.CurrentRow.Cells(0).Value), True)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape only hides the list; no patient is loaded.
            grdContribuintes.Visible = False
        End If
    End Sub

    Private Sub PicPessoa_Click(sender As Object, e As EventArgs) Handles PicPessoa.Click
        ' Opens the same code-33 document used for the photo, only when a patient is loaded.
        If _Pessoa.Id > 0 Then MostraDocumento(33, "", _Pessoa.Id)
    End Sub

    Private Sub CarregaResponsaveis()
        ' Lists other active people (situacao 'A') on the same matrícula, excluding the child,
        ' born at least 12 years before today. Digital is true when any row for them exists in
        ' digital. For example, a child on matrícula 500 gets the other active members of 500 aged
        ' 12 or more.
        ViewResponsavel.DataSource = _PG.DsQuery("SELECT id_pessoa as Codigo, to_ascii(nome,'LATIN1') as Nome," &
                                                 " exists(select 1 from digital d where d.id_pessoa=p.id_pessoa) as Digital" &
                                                 " FROM pessoas p WHERE cast(matricula as text)=@p1 and id_pessoa<>@p2 and situacao='A'" &
                                                 " and dt_nascimento <= current_date - interval '12 years' ORDER BY 2", _Pessoa.Matricula, _Pessoa.Id).Tables(0)
        ' The group is shown only when at least one candidate exists; otherwise no guardian is
        ' asked for.
        GrpResponsavel.Visible = ViewResponsavel.Rows.Count > 0
        If GrpResponsavel.Visible Then GrpResponsavel.BringToFront()
    End Sub

    Private Sub SelecionaResponsavel()
        If ViewResponsavel.CurrentRow Is Nothing Then Exit Sub
        ' The same person becomes both the financial and the consultation guardian.
        idResponsavelFinanceiro = CLng(ViewResponsavel.CurrentRow.Cells(0).Value)
        IdResponsavelConsulta = idResponsavelFinanceiro
        ' Column 2 is the Digital flag from the query. It tells later code whether the guardian
        ' has fingerprints on file.
        vbResponsavelUsaDigital = CBool(ViewResponsavel.CurrentRow.Cells(2).Value)
        GrpResponsavel.Visible = False
    End Sub

    Private Sub ViewResponsavel_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ViewResponsavel.CellContentClick
        SelecionaResponsavel()
    End Sub

    Private Sub ViewResponsavel_KeyDown(sender As Object, e As KeyEventArgs) Handles ViewResponsavel.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled for the same reason as in grdContribuintes: so the chosen row is still
            ' current. Escape hides the group and leaves both guardian ids at 0.
            e.Handled = True
            SelecionaResponsavel()
        ElseIf e.KeyCode = Keys.Escape Then
            GrpResponsavel.Visible = False
        End If
    End Sub

#End Region

#Region "Identificação"

    Private Sub mskSenha_KeyDown(sender As Object, e As KeyEventArgs) Handles mskSenha.KeyDown
        ' Enter in the password box runs the validate button's handler directly, with an empty
        ' EventArgs.
        If e.KeyCode = Keys.Enter Then btnValidaSenha_Click(sender, EventArgs.Empty)
    End Sub

    Friend Sub BtnSenhaGerencial_Click(sender As Object, e As EventArgs) Handles BtnSenhaGerencial.Click
        Dim dsSenha As DataSet
        'SENHA GERENCIAL: A DE UM USUÁRIO DO PRESTADOR
        dsSenha = _PG.DsQuery("SELECT login FROM usuario WHERE id_prestador=@p1 and senha=@p2", oMedicoConveniado.Id, MskSenhaGerencial.Text)
        If dsSenha.Tables(0).Rows.Count = 0 Then
            IntContaTentativasSenhaGerencial += 1
            MskSenhaGerencial.Text = ""
            ' Failures 1 and 2 show the attempt number and keep the box open. The third failure
            ' clears the whole attendance, and LimpaNovoAtendimento also sets the counter back to
            ' 0.
            If IntContaTentativasSenhaGerencial >= 3 Then
                MsgBox("Senha Gerencial não confere ! Número de tentativas esgotado.")
                LimpaNovoAtendimento()
            Else
                MsgBox("Senha Gerencial não confere ! (Tentativa:" & IntContaTentativasSenhaGerencial & ")")
                MskSenhaGerencial.Focus()
            End If
            Exit Sub
        End If
        _s.Ocorrencias("alerta", "SenhaGerencial", "formAtendimento", "BtnSenhaGerecnial", "Atendimento liberado por senha gerencial (" & dsSenha.Tables(0).Rows(0).Item(0).ToString & ").", True, True, True, False, _Pessoa.Id, "")
        GrpSenhaGerencial.Visible = False
        MskSenhaGerencial.Text = ""
        ' Setting vbSenhaValidada also makes a later ChamaSMS(True) refuse with "Paciente já
        ' identificado".
        vbSenhaValidada = True
        lblSenha.Visible = False
        BtnGravar.Enabled = True
        MsgBox("Senha Gerencial identificada com sucesso. Clique em GRAVAR Atendimento.")
        BtnGravar.Focus()
    End Sub

    Private Sub MskSenhaGerencial_KeyDown(sender As Object, e As KeyEventArgs) Handles MskSenhaGerencial.KeyDown
        If e.KeyCode = Keys.Enter Then BtnSenhaGerencial_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Identificação por SMS: uma autorização tipo 'S' é criada e seu número enviado ao celular do
    ''' paciente; digitado de volta, ela fica utilizada (situacao 'A'). Com vbValidar, recusa paciente
    ''' já identificado.
    ''' </summary>
    Public Sub ChamaSMS(vbValidar As Boolean)
        ' Creates a pending type 'S' authorization and reads back its generated id. That id is
        ' sent to the patient's phone as the code. If the operator types the same number back, the
        ' row is marked 'A' and becomes this attendance's remote authorization.
        Dim drTemp As Npgsql.NpgsqlDataReader
        Dim IdAutorizacaoSMS As Long = 0
        If _Pessoa.Id = 0 Then
            MsgBox("Informe uma Matricula e selecione um paciente.")
            Exit Sub
        End If
        ' BtnSMS passes True. With False, a patient already identified by password or fingerprint
        ' can still get an SMS authorization.
        If vbValidar And (vbIdentificouDigital Or vbSenhaValidada) Then
            MsgBox("Paciente já identificado, clique em GRAVAR Atendimento.")
            Exit Sub
        End If
        If Trim(_Pessoa.Celular) = "" Then
            MsgBox("Paciente sem celular cadastrado, impossível identificar por SMS.")
            Exit Sub
        End If
        ' The SMS fields are set before Inicializa is called. When Inicializa fails, nothing is
        ' written to the database.
        _SMS.idCliente = 1
        _SMS.vsRemetente = _e.Nome
        _SMS.vsProvedorSMS = ""
        If Not _SMS.Inicializa Then
            MsgBox("Serviço de SMS não disponível.")
            Exit Sub
        End If
        ' The INSERT and "select lastval()" run between one Conectar and Desconectar. In
        ' PostgreSQL, lastval returns the last sequence value of the current session, so it must
        ' follow the INSERT on the same connection.
        If Not _PG.Conectar(True) Then Exit Sub
        If _PG.Execute("INSERT INTO atendimento_autorizacao (id_pessoa, matricula, id_prestador, data, tipo, situacao, login, ip, dt_alteracao, hr_alteracao)" &
                       " VALUES (@p1, @p2, @p3, current_date, 'S', 'P', @p4, @p5, current_date, @p6)", True,
                       _Pessoa.Id, _Pessoa.Matricula, oMedicoConveniado.Id, _u.Login, _t.ObtemEnderecoIP, Format(Now, "HH:mm")) Then
            drTemp = _PG.DrQuery("select lastval()", True)
            If drTemp.HasRows Then
                drTemp.Read()
                IdAutorizacaoSMS = drTemp(0)
            End If
        End If
        _PG.Desconectar()
        ' IdAutorizacaoSMS stays 0 when the insert failed or lastval gave no row, so no message is
        ' sent.
        If IdAutorizacaoSMS = 0 Then Exit Sub

        _SMS.vsDestino = _Pessoa.Celular
        _SMS.vsMensagem = "Codigo de autorizacao do atendimento com " & oMedicoConveniado.Nome & ": " & IdAutorizacaoSMS
        _SMS.EnviarMensagem(0)

        ' Val turns non-numeric text, or an empty string from Cancel, into 0, which never equals a
        ' generated id. On a mismatch the row stays 'P' and no flag is set.
        If Val(InputBox("Informe o código recebido por SMS pelo paciente:", "Identificação por SMS")) <> IdAutorizacaoSMS Then
            MsgBox("Código informado não confere !")
            Exit Sub
        End If
        If Not _PG.Conectar(True) Then Exit Sub
        _PG.Execute("UPDATE atendimento_autorizacao SET situacao='A' WHERE id_atendimento_autorizacao=@p1", True, IdAutorizacaoSMS)
        _PG.Desconectar()
        ' Stores the id and type 'S', switches on vbModoSMS, and enables Gravar.
        IdAutorizacaoRemota = IdAutorizacaoSMS
        TipoAutorizacaoRemota = "S"
        vbModoSMS = True
        BtnGravar.Enabled = True
        MsgBox("Paciente identificado por SMS. Clique em GRAVAR Atendimento.")
        BtnGravar.Focus()
    End Sub

    ''' <summary>
    ''' Identificação pelo QrCode de uma autorização do paciente (tipo 'Q'), lido para o programa: ela
    ''' precisa ser deste paciente, não cancelada e não utilizada; fica utilizada (situacao 'A').
    ''' </summary>
    Public Sub ChamaQrCode()
        ' Reads an authorization number from a scanned code and accepts it only if it is type 'Q',
        ' belongs to this patient, and is neither cancelled nor used. It is then marked 'A',
        ' stamped with the current provider, and becomes the remote authorization.
        Dim dsQr As DataSet
        Dim vsCodigo As String
        Dim IdQrCode As Long
        If _Pessoa.Id = 0 Then
            MsgBox("Informe uma Matricula e selecione um paciente.")
            Exit Sub
        End If
        vsCodigo = InputBox("Leia o QrCode de autorização apresentado pelo paciente:", "Identificação por QrCode")
        'O QRCODE TRAZ O NÚMERO DA AUTORIZAÇÃO, SÓ OU AO FIM DE UM ENDEREÇO (...id=NÚMERO)
        If InStr(vsCodigo, "=") > 0 Then vsCodigo = vsCodigo.Substring(InStrRev(vsCodigo, "="))
        ' InStrRev gives the 1-based position of the last "=", which Substring uses as a 0-based
        ' start, so the text begins just after the "=". For example, "abc?id=457": "=" is at
        ' position 7, and Substring(7) gives "457". Val then turns that into 457. A cancelled box
        ' or a non-numeric text gives 0 and exits silently.
        IdQrCode = Val(vsCodigo)
        If IdQrCode = 0 Then Exit Sub
        ' Only rows of type 'Q' are searched, so an SMS authorization number reports "não
        ' localizada" here.
        dsQr = _PG.DsQuery("SELECT id_pessoa, situacao FROM atendimento_autorizacao WHERE id_atendimento_autorizacao=@p1 and tipo='Q'", IdQrCode)
        If dsQr.Tables(0).Rows.Count = 0 Then
            MsgBox("Autorização QrCode não localizada.")
            Exit Sub
        ElseIf CInt(dsQr.Tables(0).Rows(0).Item("id_pessoa")) <> _Pessoa.Id Then
            MsgBox("Autorização informada pertence a outro Paciente!")
            Exit Sub
        ElseIf dsQr.Tables(0).Rows(0).Item("situacao").ToString = "C" Then
            MsgBox("Esta autorização está cancelada.")
            Exit Sub
        ElseIf dsQr.Tables(0).Rows(0).Item("situacao").ToString = "A" Then
            MsgBox("A autorização informada já foi utilizada.")
            Exit Sub
        End If
        If Not _PG.Conectar(True) Then Exit Sub
        ' Besides marking it used, the row is stamped with the provider who accepted it.
        _PG.Execute("UPDATE atendimento_autorizacao SET situacao='A', id_prestador=@p2 WHERE id_atendimento_autorizacao=@p1", True, IdQrCode, oMedicoConveniado.Id)
        _PG.Desconectar()
        IdAutorizacaoRemota = IdQrCode
        TipoAutorizacaoRemota = "Q"
        vbModoQrCode = True
        BtnGravar.Enabled = True
        MsgBox("Paciente identificado por QrCode. Clique em GRAVAR Atendimento.")
        BtnGravar.Focus()
    End Sub

    Private Sub BtnSMS_Click(sender As Object, e As EventArgs) Handles BtnSMS.Click
        ChamaSMS(True)
    End Sub

    Private Sub BtnQrCode_Click(sender As Object, e As EventArgs) Handles BtnQrCode.Click
        ChamaQrCode()
    End Sub

#End Region

#Region "Serviços"

    Private Sub ConfiguraGridServicos()
        'COLUNAS LIDAS PELO FORMULÁRIO: 0 ID, 1 DESCRIÇÃO, 3 VALOR, 4 MARCA DE UPLOAD
        DrgServicosAtendimento.Columns.Add("id_servico", "Código")
        DrgServicosAtendimento.Columns.Add("descricao", "Descrição")
        DrgServicosAtendimento.Columns.Add("cbhpm", "CBHPM")
        DrgServicosAtendimento.Columns.Add("valor", "Valor")
        DrgServicosAtendimento.Columns.Add(New DataGridViewButtonColumn With {.Name = "upload", .HeaderText = "Upload"})
        DrgServicosAtendimento.Columns(0).Width = 60
        DrgServicosAtendimento.Columns(1).FillWeight = 300
    End Sub

    Friend Sub InserirItemGrid()
        ' Adds the service in the entry fields as a grid row. It needs idServicoInformado, set by
        ' SelecionaServico or BtnCorrigir, and a numeric MskValorServico. The value typed there
        ' wins over the catalogue value.
        Dim vnValor As Decimal
        If idServicoInformado = 0 Then
            MsgBox("Código do item não localizado.", MsgBoxStyle.Information, "Impossível inserir serviço.")
            Exit Sub
        End If
        If Not IsNumeric(MskValorServico.Text) Then
            MsgBox("Procedimento sem valor.", MsgBoxStyle.Information, "Impossível inserir serviço.")
            Exit Sub
        End If
        vnValor = CDec(MskValorServico.Text)
        If DrgServicosAtendimento.Columns.Count = 0 Then ConfiguraGridServicos()
        ' Values go in the order of the five columns; the upload cell starts empty.
        DrgServicosAtendimento.Rows.Add(idServicoInformado, TxtServico.Text, TxtCBHPM_auxiliar.Text, vnValor, "")
        ' Both grid counters grow with each row. For example, two items of 30 and 20 leave
        ' vnContaServicosGrid at 2 and vnTotalServicosGrid at 50 above its start.
        _Atendimento.vnContaServicosGrid += 1
        _Atendimento.vnTotalServicosGrid += vnValor
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
        'PRONTO PARA O PRÓXIMO ITEM
        idServicoInformado = 0
        TxtServico.Text = ""
        MskValorServico.Text = ""
        TxtCBHPM_auxiliar.Text = ""
        If TxtServico.CanFocus Then TxtServico.Focus()
    End Sub

    ''' <summary>
    ''' Serviço do prestador pelo código (id ou CBHPM) ou pela descrição: um só vai para os campos do
    ''' serviço informado, vários para DrgProcedimentos para escolha.
    ''' </summary>
    Friend Sub PesquisaServico()
        ' Looks up the provider's active services by the typed text. A single match fills the
        ' entry fields; several matches open DrgProcedimentos over the services grid for a choice.
        Dim dsServico As DataSet
        Dim vsTexto As String = Trim(TxtServico.Text)
        If vsTexto = "" Then Exit Sub
        ' Three ways to match: the id as text, an exact cbhpm_capitulo, or a case-insensitive
        ' ilike with % on both sides. Typing "10" can match service 10, a chapter "10", or any
        ' description containing "10". Only services linked to oMedicoConveniado in
        ' prestador_servicos and with ativo 'S' qualify.
        dsServico = _PG.DsQuery("SELECT servico.id_servico, to_ascii(descricao,'LATIN1') as descricao, servico.valor, cbhpm_capitulo" &
                                " FROM servico inner join prestador_servicos on servico.id_servico=prestador_servicos.id_servico" &
                                " WHERE prestador_servicos.id_prestador=@p1 and servico.ativo='S'" &
                                " and (cast(servico.id_servico as text)=@p2 or cbhpm_capitulo=@p2 or descricao ilike @p3) ORDER BY 2",
                                oMedicoConveniado.Id, vsTexto, "%" & vsTexto & "%")
        If dsServico.Tables(0).Rows.Count = 0 Then
            MsgBox("Serviço não localizado para este prestador.", MsgBoxStyle.Information, "Impossível inserir serviço.")
            TxtServico.Focus()
        ElseIf dsServico.Tables(0).Rows.Count = 1 Then
            SelecionaServico(dsServico.Tables(0).Rows(0))
        Else
            'A LISTA DE ESCOLHA FICA SOBRE A GRADE DOS SERVIÇOS
            DrgProcedimentos.Parent = GrpGridServicos
            ' The picker takes the services grid's parent, location and size, so it covers that
            ' grid exactly until a choice or Escape hides it.
            DrgProcedimentos.Location = DrgServicosAtendimento.Location
            DrgProcedimentos.Size = DrgServicosAtendimento.Size
            DrgProcedimentos.DataSource = dsServico.Tables(0)
            DrgProcedimentos.Visible = True
            DrgProcedimentos.BringToFront()
            DrgProcedimentos.Focus()
        End If
    End Sub

    Private Sub SelecionaServico(drServico As DataRow)
        ' Hides the picker and fills the entry fields. Focus then moves to the value box, where
        ' Enter (MskValorServico_KeyDown) inserts the item, so search and insert are two Enter
        ' presses.
        DrgProcedimentos.Visible = False
        idServicoInformado = drServico.Item("id_servico")
        TxtServico.Text = drServico.Item("descricao").ToString
        MskValorServico.Text = drServico.Item("valor").ToString
        TxtCBHPM_auxiliar.Text = drServico.Item("cbhpm_capitulo").ToString
        If MskValorServico.CanFocus Then MskValorServico.Focus()
    End Sub

    Private Sub DrgProcedimentos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DrgProcedimentos.CellContentClick
        ' DataBoundItem is a DataRowView because DataSource is a DataTable; its Row carries the
        ' named columns SelecionaServico reads.
        SelecionaServico(CType(DrgProcedimentos.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub DrgProcedimentos_KeyDown(sender As Object, e As KeyEventArgs) Handles DrgProcedimentos.KeyDown
        If e.KeyCode = Keys.Enter And Not DrgProcedimentos.CurrentRow Is Nothing Then
            e.Handled = True
            SelecionaServico(CType(DrgProcedimentos.CurrentRow.DataBoundItem, DataRowView).Row)
        ElseIf e.KeyCode = Keys.Escape Then
            DrgProcedimentos.Visible = False
        End If
    End Sub

    Private Sub TxtServico_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtServico.KeyDown
        If e.KeyCode = Keys.Enter Then PesquisaServico()
    End Sub

    Private Sub BtnPesquisarServico_Click(sender As Object, e As EventArgs) Handles BtnPesquisarServico.Click
        PesquisaServico()
    End Sub

    Private Sub BtnAdicionarServico_Click(sender As Object, e As EventArgs) Handles BtnAdicionarServico.Click
        InserirItemGrid()
    End Sub

    Private Sub MskValorServico_KeyDown(sender As Object, e As KeyEventArgs) Handles MskValorServico.KeyDown
        If e.KeyCode = Keys.Enter Then InserirItemGrid()
    End Sub

    Private Sub mskValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MskValorServico.KeyPress, mskValor.KeyPress
        'SOMENTE DÍGITOS E O SEPARADOR DECIMAL
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = vbBack Or
                e.KeyChar = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then e.Handled = True
    End Sub

    Private Sub mskTotal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mskTotal.KeyPress
        ' Every key is discarded, so the total can change only through code.
        e.Handled = True
    End Sub

    Private Sub mskValor_Leave(sender As Object, e As EventArgs) Handles mskValor.Leave
        ' Only a numeric text updates the principal value; anything else keeps the previous one.
        If IsNumeric(mskValor.Text) Then
            _Atendimento.ValorServicoPrincipal = CDec(mskValor.Text)
            mskTotal.Text = _Atendimento.TotalAtendimento().ToString
        End If
    End Sub

    Private Sub cmbProcedimento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProcedimento.SelectedIndexChanged, cmbProcedimento.Leave
        ' Also runs on Leave, so each time focus leaves the combo, the service is loaded again and
        ' mskValor is reset to the loaded value, replacing a typed value.
        If cmbProcedimento.SelectedIndex = -1 Then Exit Sub
        ' Carregar receives the selected item id, the current provider, 0D, an empty string, the
        ' patient and _setup. The resulting Valor feeds both mskValor and the attendance total.
        _ServicoPrincipal.Carregar(CType(cmbProcedimento.SelectedItem, ComboData).Id, oMedicoConveniado, 0D, "", _Pessoa, _setup)
        mskValor.Text = _ServicoPrincipal.Valor
        _Atendimento.ValorServicoPrincipal = _ServicoPrincipal.Valor
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
    End Sub

    Private Sub cmbProcedimento_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbProcedimento.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves on to the value box when it is editable, otherwise straight to Gravar.
            If mskValor.Enabled Then mskValor.Focus() Else BtnGravar.Focus()
        End If
    End Sub

    Private Function BuscaArquivoUpload() As String
        Dim Dialog As New OpenFileDialog With {
            .Title = "Selecione o arquivo do comprovante (PDF/JPG).",
            .Filter = "PDF/JPG files (*.pdf, *.jpg, *.jpeg)|*.pdf; *.jpg; *.jpeg"
        }
        ' Returns the chosen path, or "" on Cancel. Callers treat "" as "keep what was there".
        If Dialog.ShowDialog() = DialogResult.OK Then Return Dialog.FileName
        Return ""
    End Function

    Private Sub PicBuscarArquivo_Click(sender As Object, e As EventArgs) Handles PicBuscarArquivo.Click
        Dim StrArquivo As String = BuscaArquivoUpload()
        If StrArquivo <> "" Then txtArquivoDespesas.Text = StrArquivo
    End Sub

    Private Sub DrgServicosAtendimento_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DrgServicosAtendimento.CellContentClick
        'COLUNA DE UPLOAD: O ARQUIVO DO ITEM É O COMPROVANTE ENVIADO AO GRAVAR
        If e.RowIndex < 0 Or e.ColumnIndex <> 4 Then Exit Sub
        Dim StrArquivo As String = BuscaArquivoUpload()
        If StrArquivo = "" Then Exit Sub
        txtArquivoDespesas.Text = StrArquivo
        ' The cell shows only the file name, while the full path goes to txtArquivoDespesas. That
        ' box holds a single path, so the last file chosen, from any row, is the one kept.
        DrgServicosAtendimento.Rows(e.RowIndex).Cells(4).Value = IO.Path.GetFileName(StrArquivo)
    End Sub

#End Region

#Region "Odontológico"

    Private Sub CmbProcedimentosOdontologicos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProcedimentosOdontologicos.SelectedIndexChanged
        ' Same steps as cmbProcedimento, but without the Leave handler, so a value typed in
        ' MskValorOdontologico is not reset on leaving.
        If CmbProcedimentosOdontologicos.SelectedIndex = -1 Then Exit Sub
        _ServicoPrincipal.Carregar(CType(CmbProcedimentosOdontologicos.SelectedItem, ComboData).Id, oMedicoConveniado, 0D, "", _Pessoa, _setup)
        MskValorOdontologico.Text = _ServicoPrincipal.Valor
        _Atendimento.ValorServicoPrincipal = _ServicoPrincipal.Valor
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
    End Sub

    Private Sub LblDenteArcada_Click(sender As Object, e As EventArgs) Handles Lbl11.Click, Lbl12.Click, Lbl13.Click, Lbl14.Click, Lbl15.Click, Lbl16.Click, Lbl17.Click, Lbl18.Click,
        Lbl21.Click, Lbl22.Click, Lbl23.Click, Lbl24.Click, Lbl25.Click, Lbl26.Click, Lbl27.Click, Lbl28.Click,
        lbl31.Click, lbl32.Click, lbl33.Click, lbl34.Click, lbl35.Click, lbl36.Click, lbl37.Click, lbl38.Click,
        lbl41.Click, lbl42.Click, lbl43.Click, lbl44.Click, lbl45.Click, lbl46.Click, lbl47.Click, lbl48.Click,
        Lbl51.Click, lbl52.Click, lb53.Click, lbl54.Click, lbl55.Click, Lbl61.Click, Lbl62.Click, Lbl63.Click, Lbl64.Click, Lbl65.Click,
        Lbl71.Click, Lbl72.Click, Lbl73.Click, Lbl74.Click, Lbl75.Click, Lbl81.Click, Lbl82.Click, Lbl83.Click, LBL84.Click, Lbl85.Click
        'O NOME DO RÓTULO TERMINA COM O NÚMERO DO DENTE
        MskDente.Text = Microsoft.VisualBasic.Right(CType(sender, Label).Name, 2)
    End Sub

    Private Sub MskDente_KeyDown(sender As Object, e As KeyEventArgs) Handles MskDente.KeyDown
        ' PerformClick raises Click only when the button can be selected, so while Gravar is
        ' disabled, Enter here does nothing.
        If e.KeyCode = Keys.Enter Then BtnGravar.PerformClick()
    End Sub

#End Region

#Region "Hospitalar"

    Private Sub BtnAutorizacao_Click(sender As Object, e As EventArgs) Handles BtnAutorizacao.Click, PicAutorizacao.Click
        ' Needs a patient. A BuscaAutorizacao result of 0 stops without changes.
        If _Pessoa.Id = 0 Then
            MsgBox("Selecione um paciente.")
            Exit Sub
        End If
        If _Atendimento.BuscaAutorizacao(_Pessoa.Id) = 0 Then Exit Sub
        IntAutorizacaoHospitalar = _Atendimento.IdAutorizacaoHospitalar
        bolUsouAutorizacao = True
        ' Loads the guide row for the id BuscaAutorizacao left in IdAutorizacaoHospitalar. The
        ' guide date is shown only when that row exists.
        dsHospitalar = _PG.DsQuery("SELECT * FROM hospitalar WHERE id_hospitalar=@p1", IntAutorizacaoHospitalar)
        GrpGuia.Visible = True
        GrpGuia.BringToFront()
        LblGuia.Text = "Guia N. " & IntAutorizacaoHospitalar
        If dsHospitalar.Tables(0).Rows.Count > 0 Then LblDataGuia.Text = CDate(dsHospitalar.Tables(0).Rows(0).Item("dt_alteracao")).ToShortDateString
        'EQUIPE MÉDICA
        For Each cmb As ComboBox In {cmbMedicoP1, cmbMedicoP2, cmbMedicoAux1, cmbMedicoAux2, cmbMedicoAnestesista}
            ' Each team combo is filled the first time only, with providers whose tipo_pessoa is
            ' 'F'. Later guides reuse the same lists.
            If cmb.Items.Count = 0 Then _t.CarregaCombo(cmb, "SELECT id_prestador, to_ascii(nome,'LATIN1') as nome FROM prestador WHERE tipo_pessoa='F' ORDER BY 2")
            cmb.Enabled = True
        Next
        ' A hospital guide enables Gravar on its own, without password or fingerprint.
        BtnGravar.Enabled = True
        If oMedicoConveniado.Modo = 1 Then DatBaixa.Focus()
    End Sub

    Private Sub cmbMedicoHospitalar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMedicoP1.SelectedIndexChanged, cmbMedicoP2.SelectedIndexChanged,
        cmbMedicoAux1.SelectedIndexChanged, cmbMedicoAux2.SelectedIndexChanged, cmbMedicoAnestesista.SelectedIndexChanged
        Dim cmb As ComboBox = CType(sender, ComboBox)
        ' The slot is the combo's position in this array: P1 is 0, P2 is 1, Aux1 is 2, Aux2 is 3,
        ' Anestesista is 4. A cleared combo writes 0.
        Dim vnPosicao As Integer = Array.IndexOf({cmbMedicoP1, cmbMedicoP2, cmbMedicoAux1, cmbMedicoAux2, cmbMedicoAnestesista}, cmb)
        If cmb.SelectedIndex = -1 Then
            idGlo_MedicoHospitalar(vnPosicao) = 0
        Else
            idGlo_MedicoHospitalar(vnPosicao) = CType(cmb.SelectedItem, ComboData).Id
        End If
    End Sub

    Private Sub Hospitalar_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMedicoP1.KeyDown, cmbMedicoP2.KeyDown, cmbMedicoAux1.KeyDown,
        cmbMedicoAux2.KeyDown, cmbMedicoAnestesista.KeyDown, DatAlta.KeyDown, DatBaixa.KeyDown
        ' Enter acts like Tab, moving forward through tab stops, including nested controls, and
        ' wrapping from the last one to the first.
        If e.KeyCode = Keys.Enter Then SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    Private Sub BtnDespesas_Click(sender As Object, e As EventArgs) Handles BtnDespesas.Click
        'DESPESAS DO ATENDIMENTO HOSPITALAR: A DIGITAÇÃO DOS ITENS
        If Not TabAtendimento.TabPages.Contains(TabPrincipal) Then TabAtendimento.TabPages.Add(TabPrincipal)
        TabPrincipal.Enabled = True
        TabAtendimento.SelectedTab = TabPrincipal
        TxtServico.Focus()
    End Sub

#End Region

#Region "Botões"

    Friend Sub BtnCorrigir_Click(sender As Object, e As EventArgs) Handles BtnCorrigir.Click
        Dim dsCorrecao As DataSet
        Dim IdInformado As Long
        ' Reloads a saved attendance for editing, but only for providers allowed to correct. It
        ' checks that the id belongs to one of the user's providers, then loads the patient
        ' without identification, the date and the services. Gravar is enabled directly.
        If Not oMedicoConveniado.LiberaCorrecoes Then
            MsgBox("Prestador sem permissão para correções de atendimentos.")
            Exit Sub
        End If
        IdInformado = Val(InputBox("Informe o identificador do atendimento a corrigir:", "Correção de Atendimento"))
        ' Val of a cancelled or non-numeric input is 0, which exits.
        If IdInformado = 0 Then Exit Sub
        'SOMENTE ATENDIMENTOS DOS PRESTADORES DESTE USUÁRIO
        Dim IdMedicos As New List(Of Integer)
        For Each item As ComboData In cmbMedico.Items
            IdMedicos.Add(item.Id)
        Next
        ' With an empty provider combo, only the current provider's attendances can be corrected.
        If IdMedicos.Count = 0 Then IdMedicos.Add(oMedicoConveniado.Id)
        ' id_medico = ANY(@p2) tests membership in the bound array. For example, combo ids 3 and 7
        ' allow only attendances of 3 or 7, and cancelled ones ('C') are never returned.
        dsCorrecao = _PG.DsQuery("SELECT id_pessoa, id_medico, dt_alteracao FROM atendimento WHERE id_atendimento=@p1 and situacao<>'C' and id_medico = ANY(@p2)",
                                 IdInformado, IdMedicos.ToArray)
        If dsCorrecao.Tables(0).Rows.Count = 0 Then
            MsgBox("Atendimento não localizado para os prestadores deste usuário.")
            Exit Sub
        End If
        ' Cleared before the flags are set, because LimpaNovoAtendimento itself resets BolCorrecao
        ' and IdAtendimentoCorrecao to their defaults.
        LimpaNovoAtendimento()
        BolCorrecao = True
        IdAtendimentoCorrecao = IdInformado
        idGlo_MedicoOriginal = dsCorrecao.Tables(0).Rows(0).Item("id_medico")
        _t.PosicionaCombo(cmbMedico, idGlo_MedicoOriginal)
        ' False here, so no identification starts. A failed or suspended patient clears the form
        ' again.
        If Not CarregaPaciente(dsCorrecao.Tables(0).Rows(0).Item("id_pessoa"), False) Then
            LimpaNovoAtendimento()
            Exit Sub
        End If
        DatAtendimento.Value = CDate(dsCorrecao.Tables(0).Rows(0).Item("dt_alteracao"))
        'SERVIÇOS DO ATENDIMENTO: O PRINCIPAL NO COMBO (SE O ATENDIMENTO O TEM), OS DEMAIS NA GRADE
        cmbProcedimento.SelectedIndex = -1 : mskValor.Text = "" : _Atendimento.ValorServicoPrincipal = 0
        For Each dr As DataRow In _PG.DsQuery("SELECT ats.id_servico, to_ascii(s.descricao,'LATIN1') as descricao, ats.valor, s.cbhpm_capitulo" &
                                              " FROM atendimento_servico ats inner join servico s on s.id_servico=ats.id_servico WHERE ats.id_atendimento=@p1", IdInformado).Tables(0).Rows
            ' Only the first service that also exists in cmbProcedimento becomes the principal
            ' one; every other service becomes a grid row. For example, services 10 (in the
            ' combo), 20, 10 give principal 10 plus rows 20 and 10.
            If cmbProcedimento.SelectedIndex = -1 AndAlso cmbProcedimento.Items.OfType(Of ComboData).Any(Function(c) c.Id = dr("id_servico")) Then
                _t.PosicionaCombo(cmbProcedimento, dr("id_servico"))
                mskValor.Text = dr("valor")
                _Atendimento.ValorServicoPrincipal = dr("valor")
            Else
                idServicoInformado = dr("id_servico")
                TxtServico.Text = dr("descricao").ToString
                TxtCBHPM_auxiliar.Text = dr("cbhpm_capitulo").ToString
                MskValorServico.Text = dr("valor").ToString
                ' Reuses the normal insert, which also updates the counters and the total. A row
                ' with a non-numeric valor is refused with its message and not added.
                InserirItemGrid()
            End If
        Next
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
        BtnGravar.Enabled = True
        MsgBox("Atendimento N. " & IdInformado & " carregado para correção. Corrija os serviços e clique em GRAVAR.")
    End Sub

    Private Sub BtnNaoCompareceu_Click(sender As Object, e As EventArgs) Handles BtnNaoCompareceu.Click
        ' The pending id comes from CarregaPaciente, the newest 'P' attendance of this patient
        ' with this provider.
        If _Atendimento.IdAtendimentoPendente = 0 Then
            MsgBox("Paciente não possui atendimento pendente.")
            Exit Sub
        End If
        If MsgBox("Confirma o encerramento do atendimento pendente N. " & _Atendimento.IdAtendimentoPendente & " por não comparecimento do paciente ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not _PG.Conectar(True) Then Exit Sub
        'N: NÃO COMPARECEU
        _PG.Execute("UPDATE atendimento SET situacao='N' WHERE id_atendimento=@p1", True, _Atendimento.IdAtendimentoPendente)
        _PG.Desconectar()
        LimpaNovoAtendimento()
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        ' With no current id, it falls back to the last saved attendance. Only when both are 0 is
        ' printing refused.
        If _Atendimento.IdAtendimento = 0 Then _Atendimento.IdAtendimento = IdUltimoAtendimento
        If _Atendimento.IdAtendimento = 0 Then
            MsgBox("Nenhum atendimento registrado para imprimir.")
            Exit Sub
        End If
        ImprimirComprovante()
    End Sub

    Private Sub BtnAlerta_Click(sender As Object, e As EventArgs) Handles BtnAlerta.Click
        ' Shows the AlertaTotal text in a modal window.
        Dim frmMensagem As New FormExibirMensagem
        frmMensagem.Text = "Alerta de Pendências"
        frmMensagem.RtbMensagem.Text = AlertaTotal
        frmMensagem.ShowDialog()
    End Sub

#End Region

#Region "Relatórios"

    ''' <summary>
    ''' Sessões de fisioterapia do paciente (ou da matrícula) com o prestador, em FisioterapiaPaciente.htm
    ''' na pasta temporária. Sem filtro, pergunta o período (PegaPeriodoFisioterapia).
    ''' </summary>
    Friend Function RelatorioFisioterapiasRealizadasPaciente(IdPessoa As Integer, IdMedico As Integer, StrMedico As String, StrMatricula As String,
                                                             StrFiltro As String, StrFiltroTexto As String) As Boolean
        ' With no filter given, the period is asked for. An empty answer cancels with False;
        ' otherwise vsFiltro becomes the SQL condition and vsRetorno the text shown.
        If StrFiltro = "" Then
            If PegaPeriodoFisioterapia() = "" Then Return False
            StrFiltro = vsFiltro
            StrFiltroTexto = vsRetorno
        End If
        'O PERÍODO É PERGUNTADO DE NOVO NA PRÓXIMA CONSULTA
        vsFiltro = ""
        ' Both module values are cleared whether the filter came from the caller or from the
        ' prompt.
        vsFiltroTexto = ""

        ' @p2 = 0 lists every patient and an empty @p3 every matrícula. For example, IdPessoa 0
        ' with matrícula "500" gives every session of provider IdMedico for matrícula 500.
        ' StrFiltro is placed as is into the WHERE clause, and rows are sorted by date, then time.
        Dim dsSessoes As DataSet = _PG.DsQuery("SELECT fisioterapia_sessoes.dt_realizada, fisioterapia_sessoes.hr_realizada, to_ascii(pessoas.nome,'LATIN1') as nome," &
                                               " pessoas.matricula, fisioterapia_sessoes.login" &
                                               " FROM fisioterapia_sessoes inner join pessoas on pessoas.id_pessoa=fisioterapia_sessoes.id_requisitante" &
                                               " WHERE fisioterapia_sessoes.id_medicos=@p1 and (@p2=0 or fisioterapia_sessoes.id_requisitante=@p2)" &
                                               " and (@p3='' or cast(pessoas.matricula as text)=@p3) and " & StrFiltro &
                                               " ORDER BY fisioterapia_sessoes.dt_realizada, fisioterapia_sessoes.hr_realizada", IdMedico, IdPessoa, Trim(StrMatricula))
        ' With no rows, no file is written and the period text is shown in the message.
        If dsSessoes.Tables(0).Rows.Count = 0 Then
            MsgBox("Nenhuma sessão de fisioterapia localizada no período " & StrFiltroTexto & ".")
            Return False
        End If

        Dim html As New System.Text.StringBuilder
        html.Append("<html><head><meta charset=""utf-8""><title>Sessões de Fisioterapia</title></head><body>")
        html.Append("<h3>Sessões de Fisioterapia Realizadas - " & Net.WebUtility.HtmlEncode(StrMedico) & "</h3>")
        html.Append("<p>Matrícula: " & Net.WebUtility.HtmlEncode(StrMatricula) & " - Período: " & Net.WebUtility.HtmlEncode(StrFiltroTexto) & "</p>")
        html.Append("<table border=""1"" cellspacing=""0"" cellpadding=""3""><tr><th>Data</th><th>Hora</th><th>Paciente</th><th>Matrícula</th><th>Usuário</th></tr>")
        For Each dr As DataRow In dsSessoes.Tables(0).Rows
            ' A null date gives an empty cell. The text fields go through HtmlEncode so names
            ' containing "<" or "&" display as typed.
            html.Append("<tr><td>" & If(IsDBNull(dr("dt_realizada")), "", CDate(dr("dt_realizada")).ToShortDateString) & "</td><td>" &
                        Net.WebUtility.HtmlEncode(dr("hr_realizada").ToString) & "</td><td>" & Net.WebUtility.HtmlEncode(dr("nome").ToString) & "</td><td>" &
                        Net.WebUtility.HtmlEncode(dr("matricula").ToString) & "</td><td>" & Net.WebUtility.HtmlEncode(dr("login").ToString) & "</td></tr>")
        Next
        html.Append("</table><p>Total de sessões: " & dsSessoes.Tables(0).Rows.Count & "</p></body></html>")
        ' The file name is fixed, so each run overwrites the previous report. The UTF-8 encoding
        ' matches the meta charset written in the header.
        IO.File.WriteAllText(IO.Path.GetTempPath & "FisioterapiaPaciente.htm", html.ToString, System.Text.Encoding.UTF8)
        Return True
    End Function

#End Region

End Class
