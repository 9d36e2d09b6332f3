Imports System.Drawing.Printing

Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form

    'VARIAVEIS GLOBAIS

    '--Captura bilométrica

    'DATA

    'USADOS NO ToolTip

    'Controle de médico do faturamento

    'RETORNA UM Form COM UM ARGUMENTO 'texto' E TITULO 'titulo'
    Public Shared Function ShowMessage(texto As String, titulo As String) As DialogResult

        'CRIA UM FORM DINAMICAMENTE
        Dim formMessageBox As New Form With {
            .Text = titulo
            }

        'DEFIFINE TAMANHO, COR E COMPORTAMENTO DA BOX
        formMessageBox.Size = New Size(350, 250)
        formMessageBox.StartPosition = FormStartPosition.CenterScreen
        formMessageBox.BackColor = Color.LightBlue
        formMessageBox.FormBorderStyle = FormBorderStyle.FixedDialog
        formMessageBox.MinimizeBox = False
        formMessageBox.MaximizeBox = False

        'CRIA UM LABEL E ADICIONA O TEXTO E O PADRÃO DE ESTILO
        'DESTA FORMA, O TEXTO PODERÁ SER ESCRITO NO MEIO DO FORM
        Dim lblMensagem As New Label With {
            .Text = texto,
            .Dock = DockStyle.Fill,
            .TextAlign = ContentAlignment.MiddleCenter,
            .Font = New Font("Segoe UI", 12, FontStyle.Bold)
            }
        formMessageBox.Controls.Add(lblMensagem)

        'CRIA UM BOTÃO COM O TEXTO 'OK' E O RESPOSTA 'DialogResult.OK'
        Dim btnOK As New Button With {
            .Text = "OK",
            .DialogResult = DialogResult.OK,
            .Dock = DockStyle.Bottom,
            .BackColor = Color.DarkBlue,
            .ForeColor = Color.White
            }
        formMessageBox.Controls.Add(btnOK)

        formMessageBox.AcceptButton = btnOK

        'EXIBE O FORM CRIADO, ONDE RETORNA DialogResult COM SEU RESPECTIVO RESULTADO
        ShowMessage = formMessageBox.ShowDialog()
        lblMensagem.Font.Dispose()
        formMessageBox.Dispose()

    End Function

    Private Sub ImprimirComprovante()

        Dim StrQtdCopias As String = 1
        'MODO 4 = CONSULTÓRIO - se foi feito via consultório não há necessidade de imprimir comprovante
        'se for modo 4 e não é atendimento pendente
        Try
            If Main.oMedicoConveniado.Modo = 4 And _Atendimento.IdAtendimentoPendente = 0 Then Exit Sub

            StrQtdCopias = Val(InputBox("Imprimir comprovante ? quantas cópias precisa :", "Informe o numero de copias", "1"))
            If StrQtdCopias > 0 Then
                If Not Main._PG.Conectar(True) Then
                    Exit Sub
                End If
                'DEFINICAO DA FUNÇÃO PRINT DOCUMENT----------------------------------------------------
                For i As Integer = 1 To Val(StrQtdCopias)
                    drServicos = Main._PG.DrQuery("SELECT id_atendimento, p.matricula, to_ascii(p.nome ,'LATIN1') nome_paciente," &
                                                  "to_ascii(s.descricao ,'LATIN1') nome_servico, a.valor, id_juridica, id_medico, " &
                                                  "a.situacao, ats.valor, a.dt_alteracao, a.hr_alteracao, a.login, tipo_servico " &
                                                  " FROM atendimento a inner join atendimento_servico ats using(id_atendimento)" &
                                                  " inner join servico s using(id_servico)" &
                                                  " inner join pessoas p using(id_pessoa)" &
                                                  " where a.id_atendimento=" & _Atendimento.IdAtendimento, True)

                    If drServicos.HasRows Then
                        drServicos.Read()
                        PrintDocument1.Print() 'PRINT DO PRINTDOCUMENT
                    End If
                Next
                Main._PG.Desconectar()
            End If

        Catch ex As Exception
            Main._s.Ocorrencias("erro", "FinalizaAtendimento", "FormAtendimento", "ImprimirComprovante", "Id.Atend." & _Atendimento.IdAtendimento & "-" & ex.Message, True, True, True, False, _Pessoa.Id, "")
        End Try
    End Sub


    'PROCESSO INACESSÍVEL AO USUÁRIO FINAL
    'FUNÇÃO JÁ UTILIZADA PARA TESTE
    Private Sub VerifyButton_Click(sender As Object, e As EventArgs)
        Dim resultado As Integer
        Dim escore As Integer = 0
        Dim identificador As String = InputBox("Digite o ID  para verificar", "Verificar", "")

        If identificador <> "" Then
            resultado = Main._toolsSiFam.Verify(Main._PG, Val(identificador), escore)
            If resultado < 0 Then
                Main._t.AtualizaGridLog(LogList, resultado)
            ElseIf resultado = 0 Then
                Main._t.AtualizaGridLog(LogList, "Não encontrada com escore = " & escore)
            Else
                Main._t.AtualizaGridLog(LogList, "Encontrada com escore = " & escore)
                Main._toolsSiFam.PrintBiometricDisplay(True, 0)
            End If
        End If
    End Sub

    Private Sub AxGrFingerXCtrl1_SensorPlug(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorPlugEvent) Handles AxGrFingerXCtrl1.SensorPlug
        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "não conectado."

        'guardo a situação do leitor, inicial, depois de conectado, quando digital capturada, ele mostra leitor desconectado
        'então após capturada a digital, voltó para a informação de leitor conectado
        StrSituacaoInicialLeitor = lblSituacao.Text

        'Force o picturebox a limpar, se movimentar
        lblSituacao.Refresh()

        'Inicia Leitura de dedo
        Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: verificando leitor.", False)
        AxGrFingerXCtrl1.CapStartCapture(e.idSensor)

        Try
            'CONFIRMA SE ESTÁ CONECTADO
            If e.idSensor <> "File" Then
                lblSituacao.BackColor = Color.Green
                lblSituacao.ForeColor = Color.White
                lblSituacao.Text = "Conectado"
                StrSituacaoInicialLeitor = lblSituacao.Text

                ' Log When SensorPlug Event fires
                Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: Conectado.", False)

                If BolLeitorBiometricoAtivado Then

                    'LOCALIZA O ID_WORKSTATION PARA GRAVAR O LEITOR, CASO O MESMO JA NAO ESTEJA GRAVADO
                    If Main._PG.Conectar(True) Then
                        'VALIDO SE O CLIENTE TIVER MAIS QUE UM LEITOR PARA ESTA MAQUINA, PODE SER QUALQUER UM
                        drGeneric = Main._PG.DrQuery("select id_leitor_biometrico from leitor_biometrico where chave='" & Replace(Trim(e.idSensor), "'", "''") & "'", True)
                        If drGeneric.HasRows = False Then
                            'SE A CHAVE PRESENTE NO LEITOR NÃO ESTA CADASTRADO AINDA NO LEITOR_BIOMETRICO, GRAVA SOMENTE PARA FORMAÇÃO DO BANCO
                            Main._PG.Execute("insert into leitor_biometrico (nome, chave, login, ip, dt_alteracao, hr_alteracao)" &
                                             " values ('nome_" & Replace(Trim(e.idSensor), "'", "''") & "','" & Replace(Trim(e.idSensor), "'", "''") & "', '" &
                                             Replace(Main._u.Login, "'", "''") & "', '" & Main._t.ObtemEnderecoIP() & "', CURRENT_DATE, '" &
                                             DateTime.Now.ToShortTimeString & "')", True)

                        Else
                            'SE O LEITOR JA ESTA CADASTRADO, GUARDA O ID_LEITOR
                            drGeneric.Read()
                            vnGlo_idLeitor = drGeneric.Item(0)
                        End If
                    End If
                    Main._PG.Desconectar()

                    lblSituacao.Text = "Aguardando Digital"
                    Main._toolsSiFam.WriteLog("Sensor: " & e.idSensor & ". Evento: Aguardando Digital.", False)
                End If
            End If
        Catch
            ' nada a fazer.
        End Try
        drGeneric = Nothing
    End Sub

    Private Sub AxGrFingerXCtrl1_SensorUnplug(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_SensorUnplugEvent) Handles AxGrFingerXCtrl1.SensorUnplug
        ' When sensor is unplugged, stop any ongoing capture and print 
        ' and display any logs.
        Main._toolsSiFam.WriteLog("Leitor Biométrico " & e.idSensor & " Desconectado.", True)
        AxGrFingerXCtrl1.CapStopCapture(e.idSensor)
        lblSituacao.BackColor = Color.Red
        lblSituacao.ForeColor = Color.White
        lblSituacao.Text = "Desconectado"

    End Sub

    Private Sub AxGrFingerXCtrl1_FingerDown(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_FingerDownEvent) Handles AxGrFingerXCtrl1.FingerDown
        'Finger Detected
        ' When finger is detected, change color on form and log status.
        Main._toolsSiFam.WriteLog("*** Digital capturada ***", False)

        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Digital Capturada"


    End Sub

    Private Sub AxGrFingerXCtrl1_FingerUp(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_FingerUpEvent) Handles AxGrFingerXCtrl1.FingerUp
        ' When finger is released, log status
        Main._toolsSiFam.WriteLog("Captura de digital encerrada", False)

        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Captura encerrada"

        If BolLeitorBiometricoAtivado Then
            lblSituacao.BackColor = Color.Green
            lblSituacao.ForeColor = Color.White
            lblSituacao.Text = "Aguardando Digital"
        End If
    End Sub


    '############################################################################### CLASSIFICA BIOMETRIA APÓS COMPARAÇÃO ###############################################################

    Private Sub AxGrFingerXCtrl1_ImageAcquired(sender As Object, e As AxGrFingerXLib._IGrFingerXCtrlEvents_ImageAcquiredEvent) Handles AxGrFingerXCtrl1.ImageAcquired

        If vbSalvouAutomatico Then
            Main._util.Log_Gravar2("Desvio por tentativa de segunda gravacao de atendimento, pessoa:" & _Pessoa.Id, _Pessoa.Matricula, oMedicoConveniado.Id)
            vbSalvouAutomatico = False
            Exit Sub
        End If

        Dim vnStatus As Integer
        Dim vnEscore As Integer
        Dim ContinueIdentify As Boolean = False
        QualidadeDaDigital = 0

        grdIdentifica.DataSource = Nothing
        vbIdentificouDigital = False
        'BTN GRAVAR DESABILITADO PARA CERTIFICAR QUE O USUÁRIO SELECIONOU CORRETAMENTE A IDENTIFICAÇÃO...
        BtnGravar.Enabled = False

        If _Pessoa.Id = 0 Then
            MsgBox("Informe uma Matricula e selecione um paciente.")
            Exit Sub
        End If

        lblSituacao.BackColor = Color.Yellow
        lblSituacao.ForeColor = Color.Black
        lblSituacao.Text = "Avaliando digital"

        ' Log and display acquired finger status
        Main._toolsSiFam.WriteLog("Processando digital capturada", False)

        'Populate Raw Image record variables with rawImage values
        Main._toolsSiFam.raw.height = e.height
        Main._toolsSiFam.raw.width = e.width
        Main._toolsSiFam.raw.res = e.res
        Main._toolsSiFam.raw.img = e.rawImage

        'Show Raw image from Sensor on FM Main._toolsSiFam screen
        Main._toolsSiFam.PrintBiometricDisplay(False, 0)

        If Not Main._PG.Conectar(True) Then
            Exit Sub
        End If

        ' ('Try to extract template from raw image matching first display image)
        vnStatus = Main._toolsSiFam.ExtractTemplate()

        ' antes de realizar o processamento biométrico, ver se esta maquina esta com um ID_leitor gravado, se não tiver, não é possível gravar para não desarmoniaro banco
        If vnGlo_idLeitor = 0 Then
            drGeneric = Main._PG.DrQuery("select id_leitor_biometrico from leitor_biometrico where chave='" & Replace(Trim(e.idSensor), "'", "''") & "'", True)
            If drGeneric.HasRows = True Then
                drGeneric.Read()
                vnGlo_idLeitor = drGeneric.Item(0)
            End If
        Else
            If vnGlo_idLeitor <> Main._w.LeitorId Then
                Main._PG.Execute("update workstation set id_leitor_biometrico=" & vnGlo_idLeitor & " where id_workstation='" & _w.idWorkstation & "'", True)
            End If
        End If

        ' Interpret results of sample extraction
        If vnStatus = 0 Then
            QualidadeDaDigital = 1
            Main._s.Ocorrencias("alerta", "297", "formAtendimento", "ImageAcquired", "A Digital extraída não foi localizada. ", True, True, True, False, 0, "")
            Main._toolsSiFam.WriteLog("Digital extraída com Qualidade RUIM.", False)
            vsGlo_NomeArquivoLog = "A Digital extraída está com Qualidade RUIM, Por favor tente novamente." &
                       "(Tentativa:" & vnContaDigitalRuim + 1 & ")"
            MsgBox(vsGlo_NomeArquivoLog)
            vbPassou = False

            'VARIÁVEL ACUMULA A TENTATIVAS DE BIOMETRIA, SE ELAS CHEGAREM AO NÚMERO ATIDO, IRÁ GERÁR UMA INSOLUÇÃO BIOMÉTRICA
            vnContaDigitalRuim += 1
            If vnGlo_ModoAtual <> "0" And VerificaAtivaBNI(True) Then

            End If
        ElseIf vnStatus = 1 Then
            QualidadeDaDigital = 2
            Main._s.Ocorrencias("alerta", "288", "formAtendimento", "ImageAcquired", "A Digital extraída está com Qualidade MÉDIA.", True, True, True, False, 0, "")
            Main._toolsSiFam.WriteLog("Digital extraída com Qualidade Média.", False)
            ContinueIdentify = True
        ElseIf vnStatus = 2 Then
            QualidadeDaDigital = 3
            ContinueIdentify = True
            vnContaDigitalRuim = 0
            Main._s.Ocorrencias("alerta", "301", "formAtendimento", "ImageAcquired", "Digital extraída com Alta Qualidade.", True, True, True, False, 0, "")
            Main._toolsSiFam.WriteLog("Digital extraída com Alta Qualidade.", False)
        Else
            Main._s.Ocorrencias("alerta", "293", "formAtendimento", "ImageAcquired", "Digital não capturada, Digital ilegível !" & ", Tentativa: " & vnContaDigitalNaoIdentificada + 1, True, True, True, False, 0, "")
            vnContaDigitalNaoIdentificada += 1

            If vnGlo_ModoAtual <> "0" And VerificaAtivaBNI(True) Then

            End If
        End If

        'CHEGANDO AQUI POSSO INDENTIFICAR A DIGITAL
        'possível identificar
        If ContinueIdentify Then

            vnEscore = 0

            'mostra imagem bonita depois da qualidade bem validada
            Main._toolsSiFam.PrintBiometricDisplay(True, -1)

            ' tenta identificar a digital
            vnStatus = Main._toolsSiFam.Identify(vnEscore, 1, _Pessoa.Id, _Pessoa.Menor12anos, CmbMatricula.Text)
            ' Interpret results of Identification operation
            If vnStatus > 0 Then

                'aqui ja encontrou a pessoa na biometria (item identificado)
                If vnGlo_ModoAtual = "2" And oMedicoConveniado.FazExameNoConsultorio = False And oMedicoConveniado.Dentista = False And oMedicoConveniado.Fisioterapeuta = False Then
                    Main._s.Ocorrencias("alerta", "289", "clsAutorizacao", "AutorizarViaSMS", "Digital identificada com sucesso", True, True, True, False, 0, "")
                Else
                    Main._s.Ocorrencias("alerta", "289", "clsAutorizacao", "AutorizarViaSMS", "Digital identificada com sucesso.", True, True, True, False, 0, "")
                End If
                Main._t.AtualizaGridLog(LogList, "Digital identificada. ID = " & vnStatus & ". Escore = " & vnEscore & ".")
                BolLeitorBiometricoAtivado = False
                Main._toolsSiFam.FinalizeGrFinger(Me) 'Finaliza ativação do componente Biometrico

                lblSituacao.Text = StrSituacaoInicialLeitor

                Dim dsDigito As New DataSet

                grdIdentifica.DataSource = Nothing
                BtnGravar.Enabled = True
                InicializaBotaoGravar()

                If _Pessoa.ValidarBiometria(vnStatus) Then

                    dsDigito = Main._PG.DsQuery("SELECT id_digital," &
                                                " to_ascii(nome,'LATIN1') as nome" &
                                                " FROM pessoas" &
                                                " INNER JOIN digital USING (id_pessoa)" &
                                                " WHERE id_digital = " & vnStatus)

                    vbIdentificouDigital = True
                    grdIdentifica.DataSource = dsDigito.Tables(0)
                    'AJUSTA TAMANHO DAS COLUNAS EXIBIDAS
                    grdIdentifica.Columns(0).Width = 50
                    grdIdentifica.Refresh()
                    If vnGlo_ModoAtual > 0 Then

                        'MODO 2 MÉDICO
                        If vnGlo_ModoAtual = "2" And oMedicoConveniado.FazExameNoConsultorio = False And oMedicoConveniado.Dentista = False And oMedicoConveniado.Fisioterapeuta = False Then
                            'CASO TUDO OK COM A VERIFICACAO, NÃO NECESSITA ABRIR A TELA DE AUTORIZAÇAO DO ATENDIMENTO, PASSA DIRETO PARA A GRAVAÇÃO DO MESMO
                            vbSalvouAutomatico = True
                            BtnGravar_Click("", EventArgs.Empty)

                            'DEMAIS MODOS: CONFERÊNCIA ANTES DE GRAVAR
                        Else

                            MsgBox("Clique em GRAVAR para registrar o atendimento !", MsgBoxStyle.Information, "Atenção !")
                            'FOCA NO BOTAO GRAVAR
                            BtnGravar.Focus()

                        End If

                    End If

                Else
                    BtnGravar.Enabled = False
                End If
            Else

                Main._s.Ocorrencias("alerta", "658", "clsAutorizacao", "AutorizarViaSMS", "Digital informada não encontrada ! " & vbCr & vbCr & "Tentativa: " & vnContaDigitalNaoLocalizada + 1, True, True, True, False, 0, "")
                ContinueIdentify = True
                vsGlo_NomeArquivoLog = "Digital Não identificada. = " & vnStatus & ". Escore = " & vnEscore & "."
                vnContaDigitalNaoLocalizada += 1
                If VerificaAtivaBNI(ContinueIdentify) Then

                End If

            End If
        End If
        Main._PG.Desconectar()


    End Sub

    Public Function VerificaAtivaBNI(LiberaSMS As Boolean) As Boolean

        Dim FuncaoModoBNI As Boolean = False

        If vnContaDigitalRuim + vnContaDigitalNaoIdentificada + vnContaDigitalNaoLocalizada > 4 Then

            vbModoBNI = True

            'PARA O USO DO LEITOR BIOMÉTRICO
            BolLeitorBiometricoAtivado = False
            Main._toolsSiFam.FinalizeGrFinger(Me) 'Finaliza ativação do componente Biometrico

            picMain.Image = Nothing

            StrSituacaoInicialLeitor = "Conectado"

            TotalTentativasBiometricas += 5

            If TotalTentativasBiometricas > 10 Then
                Main._s.Ocorrencias("alerta", "solsalia_erro10", "formAtendimento", "VerificaAtivaBNI", "Foram realizadas mais de 10 tentativas de identificação digital sem sucesso. Utilize os métodos de apoio como QrCode e SMS ou encaminhe o paciente para verificar na PELRENOR seus dados biométricos. Se após 10 tentativas não houve sucesso na identificação, muito provável que você não irá consiguir identificar a biometria, não insista mais, busque apoio.", True, True, True, False, 0, "")
            End If


            'LIMPA A IMAGEM PARA SINALIZAR QUE FUNÇÃO FOI DESABILITADA
            picMain.Image = Nothing
            picMain.Refresh()

            If vnContaDigitalNaoIdentificada >= 5 And vnGlo_ModoAtual <> "1" Then

                'SET DATA_INVALIDA NO BANCO, MARCA COMO INVÁLIDA PARA NÃO TORNAR A UTILIZAR ESTA BIOMETRIA NO SISTEMA
                'SE FOR DE LEITURA E POR VOLTA DE INDENTIFICAÇÃO, NÃO DEVO DESABILITAR O USUÁRIO DE USAR A BIOMETRIA E COMPROMETER 6 TENTATIVAS BIOMETRICAS, CASO ELE TENHA MAIS DE UMA DIGITAL QUE FUNCIONE
                Main._PG.Execute("update pessoas Set biometrias_invalidas=current_date where id_pessoa=" & _Pessoa.Id, True)
            End If
            vnContaDigitalNaoIdentificada = 0
            vnContaDigitalNaoLocalizada = 0
            vnContaDigitalRuim = 0

            Main._s.Ocorrencias("alerta", "solsalia_erro6", "formAtendimento", "VerificaAtivaBNI", "Foram realizadas 5 tentativas de identificação digital sem sucesso.", True, True, True, False, 0, "")

            If MsgBox("Foram realizadas 5 tentativas de identificação digital sem sucesso, Deseja prosseguir utilizando a identificação por QrCode ?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then

                'CHAMAR QRCODE SEM QUALQUER VALIDAÇÃO COMO NO EVENTO DO MESMO (BTN.CLICK)
                ChamaQrCode()

            Else
                If LiberaSMS Then

                    If MsgBox("Foram realizadas 5 tentativas de identificação digital sem sucesso, Deseja prosseguir utilizando a identificação por SMS ?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then

                        'CHAMAR SMS SEM QUALQUER VALIDAÇÃO COMO NO EVENTO DO MESMO (BTN.CLICK)
                        ChamaSMS(False)
                        Exit Function

                    End If
                End If

                If oMedicoConveniado.Modo = 4 Then
                    If MsgBox("Todas tentativas de registro identificado não obtiveram êxito, deseja prosseguir com a SENHA GERENCIAL ?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                        GrpSenhaGerencial.Visible = True
                        GrpSenhaGerencial.BringToFront()
                        MskSenhaGerencial.Focus()
                        Exit Function
                    End If
                End If

                'LIMPA DADOS PARA UM NOVO ATENDIMENTO
                LimpaNovoAtendimento()
            End If
        End If

        Return FuncaoModoBNI

    End Function

    Private Sub btnValidaSenha_Click(sender As Object, e As EventArgs) Handles btnValidaSenha.Click
        vbSenhaValidada = False

        If _Pessoa.Menor12anos = True Then
            Dim drSenha As Npgsql.NpgsqlDataReader

            If Not Main._PG.Conectar(True) Then
                Exit Sub

            End If
            'PEGA O NOME, DATA DE ALTERAÇÃO E ANO PARA COMPARAÇÃO DE ANO COM SENHA PROVISORIA
            drSenha = Main._PG.DrQuery("Select senha, senha_data, id_pessoa, to_ascii(nome,'LATIN1') as nome FROM pessoas where matricula='" & Replace(CmbMatricula.Text, "'", "''") & "'", True)
            'LE O QUE EXISTIR PARA COMPARAÇÃO

            _Pessoa.SenhaDaPessoaNoBanco = ""
            _Pessoa.DataSenhaPessoa = Nothing


            If drSenha.HasRows Then
                Do While drSenha.Read
                    _Pessoa.SenhaDaPessoaNoBanco = drSenha.Item(0)
                    'USA A SENHA GENÉRICA DE UMA MATRICULA DE MENOR QUE FOR ENCONTRADA PRIMEIRO
                    If _Pessoa.SenhaDaPessoaNoBanco <> "" Then
                        If mskSenha.Text = _Pessoa.SenhaDaPessoaNoBanco Then
                            grpSenha.Visible = False
                            vbSenhaValidada = True
                            Exit Do
                        End If

                    End If
                Loop
                Main._PG.Desconectar()

                If vbSenhaValidada = False Then
                    MsgBox("A Senha informada não confere com nenhum dos presentes na Matricula !", , "Validação Menores de 12 anos.")
                    mskSenha.Focus()
                    grpSenha.Visible = True
                    Exit Sub
                End If
            Else
                drSenha.Close()
                Main._PG.Desconectar()
            End If
        End If
        'CASO SENHA INVÁLIDA
        If mskSenha.Text <> _Pessoa.SenhaDaPessoaNoBanco Then

            MsgBox("Senha informada não confere !")
            mskSenha.Focus()
            vbSenhaValidada = False
            grpSenha.Visible = False
        Else
            'num caso de validacao da senha OK, executo...
            vbSenhaValidada = True
            grpSenha.Visible = False
            lblSenha.Visible = False

            'DEIXA O BOTAO GRAVAR VISIVEL E ORIENTA O USUÁRIO A PRESSIONÁ-LO
            Dim strProximoPasso As String = ""
            If vnGlo_ModoAtual > 0 Then
                BtnGravar.Enabled = True
                strProximoPasso = "clique em GRAVAR Atendimento."
                'HABILITA BOTAO GRAVAR (MODO MEDICO OU ATENDIMENTO DIRETO) FORÇANDO UMA FOCO NO MESMO, ASSIM O USUÁRIO SEGUE COM ENTER (EVITANDO PRECISAR O USO DO MOUSE)
                If vnGlo_ModoAtual = 2 Then

                    If oMedicoConveniado.Id = 0 Then
                        strProximoPasso = "Selecione o médico e " & strProximoPasso
                        MsgBox("Senha identificada com sucesso. " & vbCr & vbCr + strProximoPasso, , "Validação de Senha.")
                        Exit Sub
                    End If

                    If oMedicoConveniado.FazExameNoConsultorio = False And oMedicoConveniado.Dentista = False And oMedicoConveniado.Fisioterapeuta = False Then
                        'CASO TUDO OK COM A VERIFICACAO, NÃO NECESSITA ABRIR A TELA DE AUTORIZAÇAO DO ATENDIMENTO, PASSA DIRETO PARA A GRAVAÇÃO DO MESMO
                        BtnGravar_Click("", EventArgs.Empty)
                        Exit Sub
                    End If
                End If
                If vnGlo_ModoAtual = 3 Then strProximoPasso = "Selecione os exames e " & strProximoPasso
                If vnGlo_ModoAtual = 4 Then strProximoPasso = "Selecione o tipo de atendimento e " & strProximoPasso
            End If
            If _Atendimento.IdAtendimentoPendente > 0 Then strProximoPasso = "Complemente os servicos realizados e " & strProximoPasso
            'ESTA LINHA UTILIZA SOMENTE CASO A SENHA TENHA VENCIDO POR DATA OU CASO UM NOVO CLIENTE QUE
            'INICIALMENTE FICA COM A INFORMACAO DA TELA BASE QUE SÃO AS INFORMAÇÕES CADASTRAIS DA PESSOA
            'ENTÃO PEDE PARA ESTA INFORMAÇÃO SER ENTÃO ALTERADA PARA A INFORMAÇÃO CORRETA
            'SE FOR REVALIDAÇÃO DE SENHA, VAI SER FORÇADO A CRIAR UM NOVA COM MES DA SITUACAO
            If toolTip1.GetToolTip(BtnGravar) = "Revalidar Senha" Then

                'ALTERA OU GRAVA UMA NOVA SENHA PARA O ANO CORRENTE
                Main._PG.Execute("update pessoas set senha='" & Replace(mskSenha.Text, "'", "''") & "', senha_data=current_date where id_pessoa=" & _Pessoa.Id, True)

                MsgBox("Senha Revalidada com sucesso. " & vbCr & vbCr + strProximoPasso, , "ReValidação de Senha.")

            Else

                MsgBox("Senha identificada com sucesso. " & vbCr & vbCr + strProximoPasso, , "Validação de Senha.")

            End If

            'POSICIONA CURSOR QUANDO NECESSÁRIO PARA CONTINUAR ATENDIMENTO NORMAL
            If vnGlo_ModoAtual <> 3 And BtnGravar.Enabled = True Then BtnGravar.Focus()
            If vnGlo_ModoAtual = 3 And TxtServico.Enabled Then TxtServico.Focus()
            If vnGlo_ModoAtual = 4 And cmbProcedimento.Enabled Then cmbProcedimento.Focus()

        End If
    End Sub

    Private Sub frmAtendimento_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        vnPosicaoMouse = MousePosition.X
    End Sub

    Private Sub frmAtendimento_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        vnPosicaoMouse = MousePosition.X
    End Sub

    Private Function PegaPeriodoFisioterapia() As String

        PegaPeriodoFisioterapia = ""
        vsRetorno = ""

        'RECEBE UM INPUTBOX COM A data ATUAL
        vsRetorno = InputBox(
            "Informe uma data ou intervalo para pesquisar os exames (dd/mm/yyyy ou dd/mm/yyyy-dd/mm/yyyy): ",
            "Relatório de Sessões Realizadas",
            Format(Date.Today, "dd/MM/yyyy")
        )

        'VERIFICA SE O PERÍODO DE DATAS FOI INFORMADO
        If InStr(vsRetorno, "-") > 0 Then
            'AS DUAS DATAS PRECISAM ESTAR COMPLETAS (dd/mm/yyyy-dd/mm/yyyy)
            If Len(vsRetorno) < 21 OrElse Not IsDate(vsRetorno.Substring(0, 10)) OrElse Not IsDate(vsRetorno.Substring(11, 10)) Then
                MsgBox("Data inválida ")
                Exit Function
            End If
            vdData = vsRetorno.Substring(0, 10)
            vdDataFim = vsRetorno.Substring(11, 10)

            vsFiltro = " fisioterapia_sessoes.dt_alteracao >='" & Format(vdData, "yyyy/MM/dd") & "'" &
                       " and fisioterapia_sessoes.dt_alteracao <= '" & Format(vdDataFim, "yyyy/MM/dd") & "'"

        Else
            'VERIFICA SE É UMA DATA VÁLIDA NO INPUTBOX (Date.Today)

            If Not IsDate(vsRetorno) Then
                'EXIBE MENSAGEM SE FOR UM VALOR INVÁLIDO
                MsgBox("Data inválida ")
                Exit Function
            End If
            vdData = vsRetorno
            vdDataFim = Nothing

            vsFiltro = " fisioterapia_sessoes.dt_alteracao='" & Format(vdData, "yyyy/MM/dd") & "'"
        End If

        'Retorna o valor de vsRetorno, caso algum campo seja preenchido corretamente
        PegaPeriodoFisioterapia = vsRetorno

    End Function


    'CONTROLE DE MÉDICO DO FATURAMENTO
    Private Sub cmbMedico_DropDownClosed(sender As Object, e As EventArgs) Handles cmbMedico.DropDownClosed
        vbSelecionouMedico = True
    End Sub

    Private Sub cmbMedico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMedico.SelectedIndexChanged

        If vnGlo_ModoAtual <> 0 And cmbMedico.SelectedIndex = -1 Then
            cmbMedico.SelectedIndex = 0
        End If

        If cmbMedico.SelectedIndex = -1 Then Exit Sub
        IdGlo_Medico = CType(cmbMedico.SelectedItem, ComboData).Id
        oMedicoConveniado = New ClsMedico(IdGlo_Medico)

        'NÃO A NECESSIDADE DE CONFIGURAR IMPRESSÃO SE ESTIVER EM NODO CORREÇÃO (É APENAS UM CADASTRO)
        If BolCorrecao = True Then
            Exit Sub
        End If

        If oMedicoConveniado.Modo = 1 Then
            GrpUpload.Visible = False
        End If

        'CONFIGURE AS IMPRESSORAS PARA LISTAR SES SE AUTORIZATION, VALE OU NADA!
        ConfiguraConveniado()

    End Sub

    Public Sub PrintDocument1_PrintPage(
     sender As Object,
     e As Printing.PrintPageEventArgs
 ) Handles PrintDocument1.PrintPage

        _Atendimento.ImprimirRecibo(
        e,
        drServicos, 'VARIÁVEL GLOBAL
        StrVersaoApp
    )

    End Sub


    Private Sub BtnExcluir_Click(sender As Object, e As EventArgs) Handles BtnExcluir.Click

        If BolCorrecao Then
            _Atendimento.CancelarAtendimento(frmLogin.TxtUsuario.Text, IdAtendimentoCorrecao)
        Else
            _Atendimento.CancelarAtendimento(frmLogin.TxtUsuario.Text, 0)
        End If

        LimpaNovoAtendimento()

    End Sub

End Class
