' Saves a patient attendance when the save button is clicked, using the form's inputs. The code
' first validates hospital authorizations, then either corrects an existing record or runs
' identity, offline-date and specialty checks (physiotherapy, dental, laboratory). A new record is
' created with one or two GravarAtendimento calls, followed by file upload, receipt printing and
' SMS notices. Control moves by GoTo labels: GravaAtendimento, Procedimento_Odontologico and
' UpLoadAtendimento skip sections; fimsub sends a reminder SMS and clears the form; Desconecta
' closes the connection and clears the form only when a record id exists. State is shared through
' form fields such as _Atendimento, _Pessoa, oMedicoConveniado, IntAutorizacaoHospitalar and the
' grid DrgServicosAtendimento. Exit Sub leaves without reaching either label, so nothing is
' disconnected or cleared on those exits.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Npgsql
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Partial Public Class FormAtendimento
    Inherits Form

    ''' <summary>
    ''' The blocks run top to bottom, so their order is the order of the checks. A new hospital save
    ''' in Modo 1 jumps from the hospital block straight to GravaAtendimento, which bypasses the
    ''' password, offline-date, prestador, physiotherapy, dental and laboratory checks. Every
    ''' correction falls into Novo_Atendimento and then jumps to UpLoadAtendimento without inserting
    ''' a new record.
    ''' </summary>
    Private Sub BtnGravar_Click(sender As Object, e As EventArgs) Handles BtnGravar.Click
        Dim drTemp As NpgsqlDataReader, vsDataRealizacao As String = ""
        ' dataatendimento starts as the SQL keyword CURRENT_DATE and is replaced by a
        ' single-quoted yyyy/MM/dd literal only in offline mode. The value copied to
        ' vsDataConsulta at GravaAtendimento is therefore one of those two SQL forms. Excedente
        ' stays empty unless a physiotherapy authorization sets it.
        Dim dataatendimento As String = "CURRENT_DATE", Excedente As String = ""

        ' BolGravacao is raised before any check and is not lowered anywhere in this method, so it
        ' stays set on every exit.
        BolGravacao = True
        'Precisam preencher campos antes de poder gravar:
        If (vnGlo_ModoAtual = "0") Then
            ' With vnGlo_ModoAtual "0" only a correction may proceed. Otherwise control goes to
            ' fimsub, which still runs the specialty SMS reminder and clears the form.
            If (Not BolCorrecao) Then GoTo fimsub
        Else
            ' A patient id of 0 is treated as no selection and ends at fimsub.
            If _Pessoa.Id = 0 Then
                MsgBox("Selecione um paciente.")
                GoTo fimsub
            End If
            ' An internment provider in Modo 3 must tie this attendance to an earlier one. This
            ' happens either through BuscaAutorizacao, whose non-zero result is copied into
            ' IntAutorizacaoHospitalar, or through a direct lookup of a pending 'PA' attendance
            ' for the patient.
            If oMedicoConveniado.Internacao And oMedicoConveniado.Modo = 3 Then
                If oMedicoConveniado.UsaAutorizacaoHospitalar Then
                    If _Atendimento.BuscaAutorizacao(_Pessoa.Id) = 0 Then
                        GoTo Desconecta
                    Else
                        IntAutorizacaoHospitalar = _Atendimento.IdAutorizacaoHospitalar
                    End If
                Else
                    If Not _PG.Conectar(True) Then Exit Sub
                    ' The first column of the first row read is taken as the linked attendance id.
                    ' If several pending 'PA' rows exist, whichever the reader returns first is
                    ' used.
                    drTemp = _PG.DrQuery("SELECT * FROM atendimento WHERE tipo_servico='PA'and id_pessoa=" & _Pessoa.Id & " and situacao='P'", True)
                    If drTemp.HasRows Then
                        drTemp.Read()
                        _Atendimento.IdAutorizacaoHospitalar = drTemp(0).ToString
                    Else
                        ' Val turns a cancelled or non-numeric answer into 0. The follow-up query
                        ' also demands data_pagamento is null, so a typed id of an already paid
                        ' attendance is refused with the not-found message.
                        _Atendimento.IdAutorizacaoHospitalar = Val(InputBox("O atendimento inicial deste paciente não foi localizado automaticamente, informe o identificador do Atendimento?", "Vinculação de Atendimento"))
                        drTemp = _PG.DrQuery("SELECT * FROM atendimento WHERE tipo_servico='PA' and data_pagamento is null and id_pessoa=" & _Pessoa.Id & " and id_atendimento=" & _Atendimento.IdAutorizacaoHospitalar, True)
                        If drTemp.HasRows Then
                            drTemp.Read()
                            _Atendimento.IdAutorizacaoHospitalar = drTemp(0).ToString : GoTo DtAtendimento
                        Else
                            MsgBox("O identificador informado não foi localizado ! Verifique a informação.") : GoTo Desconecta
                        End If
                    End If
DtAtendimento:
                    ' Both success branches reach this label, so the connection opened for this
                    ' block is closed before the grid checks. The not-found branch jumps to
                    ' Desconecta instead.
                    _PG.Desconectar()
                End If
            End If
            ' Modo 1 hospital providers reuse an authorization already held in
            ' IntAutorizacaoHospitalar and call BuscaAutorizacao only when that field is 0. A
            ' lookup result of 0 aborts.
            If oMedicoConveniado.UsaAutorizacaoHospitalar And oMedicoConveniado.Modo = 1 Then
                If IntAutorizacaoHospitalar = 0 Then
                    If _Atendimento.BuscaAutorizacao(_Pessoa.Id) = 0 Then
                        GoTo Desconecta
                    End If
                Else
                    _Atendimento.IdAutorizacaoHospitalar = IntAutorizacaoHospitalar
                End If

                ' Only rows whose column 3 value is positive are copied, and column 0 supplies the
                ' service id. Slots are indexed by grid row, so a zero-value row leaves its slot
                ' unset. Example: rows valued 100, 0 and 50 fill slots 0 and 2, with a total of
                ' 150 and a count of 2.
                _Atendimento.InicializaGrid()
                For linha = 0 To DrgServicosAtendimento.Rows.Count - 1
                    If DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value > 0 Then
                        _Atendimento.IntServico(linha) = DrgServicosAtendimento.Rows.Item(linha).Cells(0).Value
                        _Atendimento.DecValor(linha) = DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value
                        _Atendimento.vnTotalServicosGrid += _Atendimento.DecValor(linha)
                        _Atendimento.vnContaServicosGrid += 1
                    End If
                Next
                ' Both dates are read from the picker text. The alta must fall between the baixa
                ' and 30 days after it. With the baixa on the 1st of a 31-day month, an alta on
                ' the 31st passes and the next day is refused.
                If CDate(DatAlta.Text) < CDate(DatBaixa.Text) Then
                    MsgBox("Data da Alta não pode ser menor que data da Baixa !")
                    Exit Sub
                End If
                If CDate(DatAlta.Text) > CDate(DatBaixa.Text).Date.AddDays(30) Then
                    MsgBox("Data da Alta não pode ser maior que 30 dias da data da Baixa!")
                    Exit Sub
                End If

                If Not oMedicoConveniado.VerificaRestricoesOffLine(CDate(DatAlta.Text), "") Then
                    GoTo Desconecta
                Else
                    ' A year below 1900 means DataServidor does not yet hold a real date, so
                    ' Controle_Manager is called before the date is read.
                    If Not (_s.DataServidor.Year >= 1900) Then _s.Controle_Manager("")
                    ' DtMaxAlta is the fifth business day counted by DiaUtil from the first day of
                    ' the server's current month.
                    Dim DtMaxAlta As Date = _Data.DiaUtil(CDate(_s.DataServidor.Year & "/" & _s.DataServidor.Month & "/01"), 5)
                    ' An alta is refused only when it is after DtMaxAlta and falls in a different
                    ' month number from the server's. Example: server month June with DtMaxAlta on
                    ' the 7th. An alta on 20 June passes because the month matches, an alta in
                    ' July is refused, and an alta in May passes because it is not after
                    ' DtMaxAlta.
                    If CDate(DatAlta.Text) > DtMaxAlta And Month(DtMaxAlta) <> Month(DatAlta.Text) Then
                        MsgBox("Data de alta não pode ser após o quinto dia útil (" & DtMaxAlta & ") se o mês corrente(" & DtMaxAlta.Month & ") for diferente do mês da alta(" & Month(DatAlta.Text) & ").", MsgBoxStyle.Information, "Data no servidor:" & _s.DataServidor)
                        GoTo Desconecta
                    End If
                End If
                If _Atendimento.vnTotalServicosGrid = 0 Then
                    ' MsgBox returns OK, a non-zero result that converts to True, so this line
                    ' always exits after showing the message.
                    If (MsgBox("Valor da despesa Hospitalar não pode ser ZERO.")) Then Exit Sub
                End If
                ' The grid total alone is compared with the annual hospital limit.
                ' BolGuiaSemLimite turns the refusal into a warning and lets the save continue.
                If _Atendimento.vnTotalServicosGrid > _setup.limite_anual_hospitalar Then
                    If _Atendimento.BolGuiaSemLimite Then
                        MsgBox("Atenção, a Guia foi autorizada em caráter especial mesmo tendo ultrapassado o limite de R$ " & FormatNumber(_setup.limite_anual_hospitalar, 2, , TriState.True) & ".")
                    Else
                        MsgBox("Valor da despesa Hospitalar não pode ser MAIOR que o limite de R$ " & FormatNumber(_setup.limite_anual_hospitalar, 2, , TriState.True) & ".")
                        Exit Sub
                    End If
                End If

                ' The limit also covers the patient's already consigned expenses plus this grid.
                ' Example: limit 10,000.00, consigned 8,000.00 and grid 3,000.00 give 11,000.00,
                ' which is refused unless the guide was authorized without limit.
                If _Pessoa.TotalDespesasConsignadas + _Atendimento.vnTotalServicosGrid > _setup.limite_anual_hospitalar Then
                    If _Atendimento.BolGuiaSemLimite Then
                        MsgBox("Atenção, a Guia foi autorizada em caráter especial mesmo com a soma das despesas ultrapassando o limite de R$ " & FormatNumber(_setup.limite_anual_hospitalar, 2, , TriState.True) & ".")
                    Else
                        MsgBox("Valor da despesa informada, somada às despesas já existentes de R$" & FormatNumber(_Pessoa.TotalDespesasConsignadas, 2, , TriState.True) & ", ultrapassa o limite anual de R$ " & FormatNumber(_setup.limite_anual_hospitalar, 2, , TriState.True) & ", está situação não é permitida. Diminua o valor da despesa para se ajustar ao saldo disponível do paciente/matricula.")
                        Exit Sub
                    End If
                End If

                _Atendimento.DataBaixa = CDate(DatBaixa.Text)
                _Atendimento.DataAlta = CDate(DatAlta.Text)
                ' This unquoted yyyy/MM/dd value matters only on the correction path, where it is
                ' parsed back and quoted. A new save reaches GravaAtendimento, which overwrites
                ' vsDataConsulta.
                _Atendimento.vsDataConsulta = Format(CDate(DatAlta.Text), "yyyy/MM/dd")
                If _Atendimento.VisitaHospitalar Then
                    If CDate(DatAlta.Text) < CDate(DatBaixa.Text) Then
                        MsgBox("Data da Alta não pode ser menor que data da Baixa !")
                        Exit Sub
                    End If
                    ' The baixa is compared with dt_alteracao from the first row of dsHospitalar,
                    ' so that dataset must hold at least one row whenever VisitaHospitalar is set.
                    If CDate(DatBaixa.Text) = CDate(dsHospitalar.Tables(0).Rows(0).Item("dt_alteracao").ToString) Then
                        If MsgBox("A data da baixa hospitalar usualmente não deve ser igual a data de emissão da guia hospitalar, confirma esta data " & CDate(DatBaixa.Text) & " como sendo a data da baixa hospitalar ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            MsgBox("Informe a data correta da baixa e prossiga o encerramento do atendimento")
                            Exit Sub
                        End If
                    End If
                    ' DateDiff counts day boundaries between the picker values, and the +1
                    ' includes both ends. Baixa on the 5th and alta on the 7th give 3 days; a
                    ' result of 0 is raised to 1 by the next line.
                    _Atendimento.DiasInternacao = DateDiff("d", DatBaixa.Value, DatAlta.Value) + 1
                    If _Atendimento.DiasInternacao = 0 Then _Atendimento.DiasInternacao = 1
                    ' The per-visit value is multiplied in place: 150.00 over 3 days becomes
                    ' 450.00.
                    _Atendimento.ValorVisitaHospitalar *= _Atendimento.DiasInternacao
                End If

                ' Slots 0 to 4 hold the two main doctors, the two auxiliaries and the anesthetist.
                ' A combo with no selection leaves its slot with whatever value the array already
                ' held.
                If cmbMedicoP1.SelectedItem IsNot Nothing Then _
                idGlo_MedicoHospitalar(0) = CType(Me.cmbMedicoP1.SelectedItem, ComboData).Id
                If cmbMedicoP2.SelectedItem IsNot Nothing Then _
                idGlo_MedicoHospitalar(1) = CType(cmbMedicoP2.SelectedItem, ComboData).Id
                If cmbMedicoAux1.SelectedItem IsNot Nothing Then _
                idGlo_MedicoHospitalar(2) = CType(cmbMedicoAux1.SelectedItem, ComboData).Id
                If cmbMedicoAux2.SelectedItem IsNot Nothing Then _
                idGlo_MedicoHospitalar(3) = CType(cmbMedicoAux2.SelectedItem, ComboData).Id
                If Me.cmbMedicoAnestesista.SelectedItem IsNot Nothing Then _
                idGlo_MedicoHospitalar(4) = CType(cmbMedicoAnestesista.SelectedItem, ComboData).Id

                ' The ten checks below cover every pair of the five slots exactly once. An id of 0
                ' marks an empty slot and never counts as a repeat. Example: P1 and Aux2 both set
                ' to 7 fail the (0,3) check, while two empty slots pass.
                If (idGlo_MedicoHospitalar(0) = idGlo_MedicoHospitalar(1)) And (Not idGlo_MedicoHospitalar(0) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(0) = idGlo_MedicoHospitalar(2)) And (Not idGlo_MedicoHospitalar(0) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(0) = idGlo_MedicoHospitalar(3)) And (Not idGlo_MedicoHospitalar(0) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(0) = idGlo_MedicoHospitalar(4)) And (Not idGlo_MedicoHospitalar(0) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If

                If (idGlo_MedicoHospitalar(1) = idGlo_MedicoHospitalar(2)) And (Not idGlo_MedicoHospitalar(1) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(1) = idGlo_MedicoHospitalar(3)) And (Not idGlo_MedicoHospitalar(1) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(1) = idGlo_MedicoHospitalar(4)) And (Not idGlo_MedicoHospitalar(1) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If

                If (idGlo_MedicoHospitalar(2) = idGlo_MedicoHospitalar(3)) And (Not idGlo_MedicoHospitalar(2) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(2) = idGlo_MedicoHospitalar(4)) And (Not idGlo_MedicoHospitalar(2) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If
                If (idGlo_MedicoHospitalar(3) = idGlo_MedicoHospitalar(4)) And (Not idGlo_MedicoHospitalar(3) = 0) Then
                    MsgBox("Não é permitido duas vezes o mesmo médico !")
                    Exit Sub
                End If

                ' The validated ids are copied one by one into _Atendimento so the save uses the
                ' checked values.
                _Atendimento.idGlo_MedicoHospitalar(0) = idGlo_MedicoHospitalar(0)
                _Atendimento.idGlo_MedicoHospitalar(1) = idGlo_MedicoHospitalar(1)
                _Atendimento.idGlo_MedicoHospitalar(2) = idGlo_MedicoHospitalar(2)
                _Atendimento.idGlo_MedicoHospitalar(3) = idGlo_MedicoHospitalar(3)
                _Atendimento.idGlo_MedicoHospitalar(4) = idGlo_MedicoHospitalar(4)
                ' New hospital saves jump to GravaAtendimento here, skipping the password,
                ' offline-date and specialty checks below. Corrections continue into
                ' Novo_Atendimento.
                If Not BolCorrecao Then GoTo GravaAtendimento
            End If
        End If

Novo_Atendimento:
        ' The correction path rebuilds _Atendimento from the form and saves it through
        ' SalvarCorrecoes instead of GravarAtendimento.
        If BolCorrecao Then
            StrJustificativaCorrecao = InputBox("Para prosseguir com a correção informe uma justificativa para a correção: ")
            ' Blank or cancelled input ends quietly at fimsub. Length is measured on the untrimmed
            ' text, so it must be 10 to 100 characters including any surrounding spaces.
            If Trim(StrJustificativaCorrecao) = "" Then GoTo fimsub
            If Not StrJustificativaCorrecao.Length >= 10 Then
                MsgBox("A Justificativa precisa ter no mínimo 10 caracteres.")
                GoTo fimsub
            End If
            If Not StrJustificativaCorrecao.Length <= 100 Then
                MsgBox("Informe no máximo 100 caracteres.")
                GoTo fimsub
            End If
            ' Not binds tighter than And, so this reads: the original doctor differs from the
            ' current provider and an original doctor was recorded (id above 0).
            If Not idGlo_MedicoOriginal = oMedicoConveniado.Id And idGlo_MedicoOriginal > 0 Then
                If (MsgBox("O profissional do atendimento foi modificado! deseja prosseguir correção está alteração?", MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
                    GoTo Desconecta
                End If
            End If
            _Atendimento.Inicializar()
            Dim ContaProcedimentos As Integer = 0
            ' In Modo 2 or 4, when the combo has any items, slot 0 is reserved for the combo's
            ' selection and grid rows shift up by one; the slot stays empty when nothing is
            ' selected. Example: a selected procedure and two valued grid rows fill slots 0, 1 and
            ' 2.
            If (oMedicoConveniado.Modo = 2 Or oMedicoConveniado.Modo = 4) And cmbProcedimento.Items.Count > 0 Then
                ContaProcedimentos = 1
                If Not cmbProcedimento.SelectedIndex < 0 Then
                    _Atendimento.IntServico(0) = cmbProcedimento.SelectedItem.Id
                    _Atendimento.DecValor(0) = mskValor.Text
                End If
            End If
            For linha = 0 To DrgServicosAtendimento.Rows.Count - 1
                If DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value > 0 Then
                    _Atendimento.IntServico(linha + ContaProcedimentos) = DrgServicosAtendimento.Rows.Item(linha).Cells(0).Value
                    _Atendimento.DecValor(linha + ContaProcedimentos) = DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value
                End If
            Next
            ' With an editable date, the system closing date is enforced. Otherwise a date already
            ' in vsDataConsulta, such as the unquoted one set by the hospital block, is reparsed
            ' and quoted, and the picker text is used only when vsDataConsulta is empty.
            If DatAtendimento.Enabled Then
                If CDate(DatAtendimento.Text) < _setup.Data_Fechamento_Sistema Then
                    MsgBox("A data informada deve ser maior ou igual a " & _setup.Data_Fechamento_Sistema & "." & vbCr & "Período anterior já foi encerrado.")
                    GoTo Desconecta
                End If
                _Atendimento.vsDataConsulta = "'" & Format(CDate(DatAtendimento.Text), "yyyy/MM/dd") & "'"
            Else
                If _Atendimento.vsDataConsulta = "" Then _Atendimento.vsDataConsulta = "'" & Format(CDate(DatAtendimento.Text), "yyyy/MM/dd") & "'" Else _
                _Atendimento.vsDataConsulta = "'" & Format(CDate(_Atendimento.vsDataConsulta), "yyyy/MM/dd") & "'"
            End If
            ' _Atendimento carries the form's hospital link, including 0, into SalvarCorrecoes.
            _Atendimento.IdAutorizacaoHospitalar = IntAutorizacaoHospitalar
            _Atendimento.SalvarCorrecoes(IdAtendimentoCorrecao, oMedicoConveniado, StrJustificativaCorrecao, idGlo_MedicoOriginal, _Pessoa)
            ' Setting IdAtendimento to the corrected id makes the upload step attach files to that
            ' record; no new record is inserted on this path.
            _Atendimento.IdAtendimento = IdAtendimentoCorrecao
            GoTo UpLoadAtendimento
        End If

        ' Password flow: the first click only reveals grpSenha and stops. A later click with an
        ' unvalidated password shows an error. Once the password is validated the group is hidden
        ' and saving continues.
        If (lblSenha.Visible) Then
            If Not grpSenha.Visible And Not vbSenhaValidada Then
                grpSenha.Visible = True
                mskSenha.Focus()
                GoTo Desconecta
            ElseIf Not vbSenhaValidada Then
                MsgBox("Senha informada não confere !")
                grpSenha.Visible = True
                GoTo Desconecta
            Else
                grpSenha.Visible = False
            End If
        ElseIf Not vbIdentificouDigital And Not vbModoOFFLine And Not vbSenhaValidada And Not vbModoSMS And Not vbModoQrCode And _
            IdAutorizacaoRemota = 0 Then
            ' Without a visible password label, saving needs at least one identification: digital,
            ' offline mode, a validated password, SMS, QR code or a remote authorization id. The
            ' message text depends only on whether the password group is showing.
            If (grpSenha.Visible) Then
                MsgBox("Senha não foi identificada, Por Favor, informe-a novamente.")
            Else
                MsgBox("Digital não foi identificada, Por Favor, informe-a novamente.")
            End If
            GoTo Desconecta
        End If

        ' Coletar data informada pelo usuario
        If Not _PG.Conectar(True) Then Exit Sub
' BuscaData is a retry label: in RPJ mode each invalid date loops back to the prompt until the
' user gives a valid date or cancels. Outside offline mode the whole block is skipped and
' dataatendimento stays CURRENT_DATE.
BuscaData:
        If (vbModoOFFLine) Then
            If Not (_s.DataServidor.Year >= 1900) Then _s.Controle_Manager("")
            If (vbModoRPJ) Then 'Modo Registro Posterior Justificado
                ' InputBox returns an empty string on Cancel, which ends at fimsub. The default
                ' answer is today's local date, but the range checks use the server date and the
                ' system closing date.
                vsDataRealizacao = InputBox("Informe a data de realização do atendimento :", "Modo RPJ-Registro Posterior Justificado", Format(Now, "dd/MM/yyyy"))
                If vsDataRealizacao = "" Then GoTo fimsub 'Usuario clicou em cancelar
                If Not IsDate(vsDataRealizacao) Then
                    MsgBox(" Data Invalida, por favor informe uma data no formato dd/mm/yyyy ", MsgBoxStyle.Critical, " Data inválida ")
                    GoTo BuscaData
                ElseIf CDate(vsDataRealizacao) > _s.DataServidor Then
                    MsgBox("Impossível informar data superior a data atual.", MsgBoxStyle.Critical, " Data inválida ")
                    GoTo BuscaData
                ElseIf CDate(vsDataRealizacao) < _setup.Data_Fechamento_Sistema Then
                    MsgBox("Impossível informar data inferior a data de fechamento do sistema (" & _setup.Data_Fechamento_Sistema & ").", MsgBoxStyle.Critical, " Data inválida ")
                    GoTo BuscaData
                End If
            Else : vsDataRealizacao = _s.DataServidor
            End If
            ' The chosen date is quoted so it can take the place of CURRENT_DATE in the same SQL
            ' position.
            dataatendimento = "'" & Format(CDate(vsDataRealizacao), "yyyy/MM/dd") & "'"
            ' The offline restrictions, the same-day rule and the BNI check are skipped when the
            ' provider has LiberaRestricoesDigitacaoRPJ or BNI mode is on. A failed
            ' VerificaRestricoesOffLine returns to BuscaData.
            If Not oMedicoConveniado.LiberaRestricoesDigitacaoRPJ And Not vbModoBNI Then
                If Not oMedicoConveniado.VerificaRestricoesOffLine(CDate(vsDataRealizacao), "G") Then GoTo BuscaData
                If Not _PG.Conectar(True) Then Exit Sub
                ' The empty Then branch means LiberaDigitacaoDireta skips every check in the Else.
                If oMedicoConveniado.LiberaDigitacaoDireta Then
                Else
                    ' A same-day date loops back only in RPJ mode; other offline modes show the
                    ' message and continue.
                    If CDate(vsDataRealizacao) = _s.DataServidor Then
                        MsgBox("Impossível informar data igual a data atual.", MsgBoxStyle.Critical, " Data inválida ")
                        If (vbModoRPJ) Then GoTo BuscaData 'Operação não permitido
                    End If
                    ' With fewer than 5 bad digital readings and RPJ off, a same-day offline save
                    ' is allowed only when biometrias_invalidas for the matricula equals the
                    ' server date. An empty column or any other date ends at fimsub. Single quotes
                    ' in the matricula are doubled before it is embedded in the query.
                    If (vnContaDigitalRuim < 5) And Not vbModoRPJ Then
                        drTemp = _PG.DrQuery("SELECT biometrias_invalidas FROM pessoas WHERE matricula = '" & Replace(CmbMatricula.Text, "'", "''") & "'", True)
                        If drTemp.HasRows Then
                            drTemp.Read()
                            If _s.DataServidor = CDate(vsDataRealizacao) Then
                                If (drTemp.Item(0).ToString <> "") Then
                                    If (drTemp.Item(0) <> _s.DataServidor) Then
                                        MsgBox("O modo BNI-Biometria não identificada só é ativado após 5 tentativas inválidas e essa situação não ocorre ainda hoje.")
                                        GoTo fimsub
                                    End If
                                Else
                                    MsgBox("O modo BNI-Biometria não identificada só é ativado após 5 tentativas inválidas e essa situação não ocorre ainda hoje.")
                                    GoTo fimsub
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        End If
        ' Exige selecionar prestador se clinica tiver mais de 1
        If cmbMedico.Items.Count > 1 And cmbMedico.SelectedIndex = -1 Then
            ' More than one prestador in the list requires an explicit choice; SelectedIndex -1
            ' means none is chosen.
            MsgBox("Selecione um prestador. ")
            cmbMedico.Focus()
            GoTo Desconecta
        ElseIf _ServicoPrincipal.Id = 16981 Then
            If _Pessoa.AutorizacoesEmAberto > 0 Then
                ' With exactly one open authorization, the number already on _Pessoa is used. With
                ' several, the user types one, and Val gives 0 for a non-numeric answer.
                If _Pessoa.AutorizacoesEmAberto > 1 Then
                    _Pessoa.AutorizacaoFisioterapia = Val(InputBox("Informe a Autorização em que será realizada a sessão de fisioterapia?", "Paciente possui " & _Pessoa.AutorizacoesEmAberto & " autorizações de Fisioterapia"))
                End If
                'verifica validade e limite de sessões na autorização
                drTemp = _PG.DrQuery("SELECT id_pessoa,sessoes_autorizadas,sessoes_realizadas,tipo,situacao,excedente, EXTRACT(YEAR FROM data) ano_autorizacao,
                            EXTRACT(YEAR FROM dt_alteracao) ano_atendimento FROM atendimento_autorizacao WHERE id_atendimento_autorizacao=" & _Pessoa.AutorizacaoFisioterapia, True)
                ' The authorization must exist and belong to this patient. Any non-empty text from
                ' ImpeditivosDeUso also ends at fimsub.
                If drTemp.HasRows Then
                    drTemp.Read()
                    If Not drTemp.Item("id_pessoa") = _Pessoa.Id Then
                        MsgBox("Autorização informada pertence a outro Paciente!")
                        GoTo fimsub
                    ElseIf _Autorizacao.ImpeditivosDeUso(drTemp) <> "" Then
                        GoTo fimsub
                    End If
                    ' An Excedente of 'S' later makes StrTipoConsulta 'E'. It is reset to 'N' when
                    ' the authorization's year is earlier than the year of its dt_alteracao.
                    Excedente = drTemp.Item("excedente")
                    If Excedente = "S" And drTemp.Item("ano_autorizacao") < drTemp.Item("ano_atendimento") Then Excedente = "N"
                Else
                    MsgBox("Autorização informada não localizada! Verifique a informação.")
                    _Pessoa.AutorizacaoFisioterapia = 0
                    GoTo fimsub
                End If
            Else
                MsgBox("Contribuinte não possui Autorização de Fisioterapia." & vbCr & vbCr & "Para prosseguir é necessário que a PELRENOR autorize o procedimento.", MsgBoxStyle.Information, "Nenhuma Autorização disponível")
                GoTo fimsub
            End If
            ' DayOfWeek is passed as its number (Sunday is 0) to ConsultasFisioterapiasNoPrazo. A
            ' count of 3 or more blocks the save, so 2 existing sessions still allow a third but 3
            ' refuse a fourth.
            Dim SemanaSessao As Integer = _s.DataServidor.DayOfWeek
            Dim TotalSessoesSemana As Integer
            TotalSessoesSemana = _Pessoa.ConsultasFisioterapiasNoPrazo(CmbMatricula.Text, SemanaSessao, _Pessoa.AutorizacaoFisioterapia)
            If TotalSessoesSemana >= 3 Then
                MsgBox("Paciente já registrou " & TotalSessoesSemana & " sessões na semana para a Autorização informada (" & _Pessoa.AutorizacaoFisioterapia & "), impossível registrar mais de 3 sessões na semana para a mesma autorização.", MsgBoxStyle.Exclamation, "Registro não permitido.")
                GoTo Desconecta
            End If
        End If
        ' Verificar dados odontológicos
        If oMedicoConveniado.Dentista Then
            ' The dental checks form one ElseIf chain. A procedure must be chosen, the principal
            ' service id must be non-zero, and the value must be present and non-zero; only then
            ' is the tooth field examined.
            If CmbProcedimentosOdontologicos.SelectedIndex = -1 Then
                MsgBox("Para Dentistas é necessário selecionar pelo menos um procedimento.")
                CmbProcedimentosOdontologicos.Focus()
                GoTo Desconecta
            ElseIf _ServicoPrincipal.Id = 0 Then
                MsgBox("Código do item não localizado.", MsgBoxStyle.Information, "Impossível inserir serviço.")
                TxtServico.Text = ""
                Exit Sub
            ElseIf MskValorOdontologico.Text = "" Then
                MsgBox("Procedimento sem valor.", MsgBoxStyle.Information, "Impossível inserir serviço.")
                Exit Sub
            ElseIf CDec(MskValorOdontologico.Text) = 0 Then
                MsgBox("Procedimento sem valor.", MsgBoxStyle.Information, "Impossível inserir serviço.")
                Exit Sub
            ElseIf Trim(MskDente.Text) = "" Then
                ' A blank tooth is accepted for every service except 42, 3350 and 3343.
                If _ServicoPrincipal.Id = 42 Or _ServicoPrincipal.Id = 3350 Or _ServicoPrincipal.Id = 3343 Then
                    MsgBox("Para extrações ou restauraçoes é obrigatório informar o código do dente.", MsgBoxStyle.Information, "Impossível inserir serviço.")
                    Exit Sub
                End If
            ElseIf Trim(MskDente.Text) <> "" Then
                ' For TipoUsuarioId 1, 2, 3 or 7, the tooth number must avoid 19–20, 29–30, 39–40
                ' and anything above 48, so 25 passes while 19 or 52 fail. Other patient types
                ' also accept 51–55, 61–65, 71–75 and 81–85, so 52 passes there but 57 or 86 fail.
                If _Pessoa.TipoUsuarioId = 1 Or _Pessoa.TipoUsuarioId = 2 Or _Pessoa.TipoUsuarioId = 3 Or _Pessoa.TipoUsuarioId = 7 Then
                    If (CDec(MskDente.Text) > 18 And CDec(MskDente.Text) < 21) Or
                   (CDec(MskDente.Text) > 28 And CDec(MskDente.Text) < 31) Or
                   (CDec(MskDente.Text) > 38 And CDec(MskDente.Text) < 41) Or
                    CDec(MskDente.Text) > 48 Then
                        MsgBox("Identificado paciente adulto. Número informado não permitido, informe um valor conforme imagem .", MsgBoxStyle.Information, "Impossível inserir serviço.")
                        Exit Sub
                    End If
                Else
                    If (CDec(MskDente.Text) > 18 And CDec(MskDente.Text) < 21) Or
                       (CDec(MskDente.Text) > 28 And CDec(MskDente.Text) < 31) Or
                       (CDec(MskDente.Text) > 38 And CDec(MskDente.Text) < 41) Or
                       (CDec(MskDente.Text) > 48 And CDec(MskDente.Text) < 51) Or
                       (CDec(MskDente.Text) > 55 And CDec(MskDente.Text) < 61) Or
                       (CDec(MskDente.Text) > 65 And CDec(MskDente.Text) < 71) Or
                       (CDec(MskDente.Text) > 75 And CDec(MskDente.Text) < 81) Or
                        CDec(MskDente.Text) > 85 Then
                        MsgBox("Número informado não permitido, informe um valor conforme imagens.", MsgBoxStyle.Information, "Impossível inserir serviço.")
                        Exit Sub
                    End If
                End If
            End If

            ' verifica se o atendimento é extração com liberação atual
            If _ServicoPrincipal.Id = 42 Then
                ' For service 42 the release date on _Pessoa is valid for 30 days. A release on
                ' the 1st of a 31-day month still passes on the 31st and expires the next day.
                If _Pessoa.DataLiberaçãoExtracao3M.AddDays(30) < _s.DataServidor Then
                    MsgBox("A Liberação para Extração do Terceiro Molar expirou. Procure a PELRENOR para atualização!")
                    GoTo Desconecta
                End If
            End If

            'Faz a validações do valor
            MskValorOdontologico.Text = FormatNumber(MskValorOdontologico.Text, 2, , TriState.True)

            'Verifca se é odonto e se já fez limite atual de consultas
            If _ServicoPrincipal.Id = 42 And CDbl(MskValorOdontologico.Text) > 300 Then
                MsgBox("Valor máximo permitido para este procedimento é de R$ 300,00.")
                MskValorOdontologico.Focus()
                Exit Sub
            End If

            ' Service 42 also needs an attached file. The upload panel is shown and the save stops
            ' until txtArquivoDespesas is filled.
            If _ServicoPrincipal.Id = 42 And txtArquivoDespesas.Text = "" Then
                MsgBox("Para Extração Terceiro Molar é necessário anexar a autorização.")
                GrpUpload.BringToFront()
                GrpUpload.Visible = True
                GoTo Desconecta
            End If

            ' Val reads the leading digits and gives 0 for an empty tooth field.
            _Atendimento.IntDente = Val(MskDente.Text)
            mskTotal.Text = _Atendimento.TotalAtendimento
        End If

        'Caso seja laboratório, verificar se o limite mensal está ok
        If oMedicoConveniado.LaboratorioAnalisesClinicas And Not oMedicoConveniado.LiberaDigitacaoDireta Then
            'Verifica se já atingiu limite de realizações desse ano
            If _Pessoa.ExamesClinicosRealizadosNoAnoCorrente > _setup.limite_maximo_exames_analises_clinicas Then
                MsgBox("Paciente já usou seu limite máximo de Exames de Análises Clinicas no ano corrente." & vbCr + "São permitidos " & _setup.limite_maximo_exames_analises_clinicas & " exames a cada ano, conforme legislação vigente.", MsgBoxStyle.Information, "Impossível registrar atendimento!")
                GoTo Desconecta
            End If
            If (_Pessoa.ExamesClinicosRealizadosNoAnoCorrente + _Atendimento.vnContaServicosGrid > _setup.limite_maximo_exames_analises_clinicas) Then
                MsgBox("O exames informados hoje (" & _Atendimento.vnContaServicosGrid & "), somados aos já realizados no ano corrente (" & _Pessoa.ExamesClinicosRealizadosNoAnoCorrente.ToString & ") ultrapassam o limite permitido (" & _setup.limite_maximo_exames_analises_clinicas & "). São permitidos " & _setup.limite_maximo_exames_analises_clinicas & " exames a cada ano, conforme legislação vigente.", MsgBoxStyle.Information, "Impossível registrar atendimento!")
                GoTo Desconecta
            End If
        End If

GravaAtendimento:
        ' inicialização das variaveis
        IdUltimoAtendimento = 0
        _Atendimento.IdResponsavelFinanceiro = idResponsavelFinanceiro
        _Atendimento.IdAutorizacaoFisioterapia = _Pessoa.AutorizacaoFisioterapia
        _Atendimento.BolValidacaoPorSenha = lblSenha.Visible
        _Atendimento.Justificativa = vsJustificativa
        ' IntTipoDigitacao starts at 1, and later assignments override it in this order: remote 9
        ' (3 for type 'R'), offline 2, RPJ 4, BNI 5, SMS 6, QR code 8. Example: offline RPJ with
        ' SMS ends as 6, and offline mode overrides a remote code.
        _Atendimento.IntTipoDigitacao = 1
        _Atendimento.StrTipoConsulta = "N"
        If (Excedente = "S") Then _Atendimento.StrTipoConsulta = "E"
        _Atendimento.BolCorrecao = BolCorrecao
        ' This overwrites any date set earlier, including the hospital block's. An enabled date
        ' picker, checked next, overrides it again.
        _Atendimento.vsDataConsulta = dataatendimento
        ' verificicação/carga da data do atendimento para equipamentos com a data fixa
        If DatAtendimento.Enabled Then
            If Trim(DatAtendimento.Text) = "" Then
                MsgBox("Informe a data do atendimento.")
                DatAtendimento.Focus()
                GoTo Desconecta
            End If
            If CDate(DatAtendimento.Text) < _setup.Data_Fechamento_Sistema Then
                MsgBox("A data informada deve ser maior ou igual a " & _setup.Data_Fechamento_Sistema & "." & vbCr & "Período anterior já foi encerrado.")
                GoTo Desconecta
            Else
                _Atendimento.vsDataConsulta = "'" & Format(CDate(DatAtendimento.Text), "yyyy/MM/dd") & "'"
            End If
        End If
        ' Autorizacao Remota
        If IdAutorizacaoRemota > 0 Then
            _Atendimento.IdAutorizacaoRemota = IdAutorizacaoRemota
            _Atendimento.IntTipoDigitacao = 9
            If TipoAutorizacaoRemota = "R" Then _Atendimento.IntTipoDigitacao = 3 'NPG-remotas regulada por clinica do convenio
        End If
        ' A non-zero _Autorizacao number replaces the remote authorization id set just above.
        If _Autorizacao.IntAutorizacao > 0 Then _Atendimento.IdAutorizacaoRemota = _Autorizacao.IntAutorizacao
        ' GUIA Hospitalar
        If IntAutorizacaoHospitalar > 0 Then
            _Atendimento.IdAutorizacaoHospitalar = IntAutorizacaoHospitalar
            ' Modo 2 with a hospital link records the server date as both baixa and alta.
            If oMedicoConveniado.Modo = 2 Then
                _Atendimento.DataAlta = _s.DataServidor
                _Atendimento.DataBaixa = _s.DataServidor
            End If
        End If
        ' Verificção de campos e dados de ambiente offline
        If vbModoOFFLine Then
            _Atendimento.IntTipoDigitacao = 2
            If vbModoRPJ Then _Atendimento.IntTipoDigitacao = 4
            If vbModoBNI Then _Atendimento.IntTipoDigitacao = 5
        End If
        If vbModoSMS Then _Atendimento.IntTipoDigitacao = 6 'grava sms como tipo de digitação
        If vbModoQrCode Then _Atendimento.IntTipoDigitacao = 8


        ' Vale para CLINICAS e para MODO LACAIO
        If oMedicoConveniado.UsaGrid Or bolUsouAutorizacao Then
            ' Grid providers and saves that use an authorization rebuild the service slots here.
            ' Consult limits, repeat limits and attachment rules are applied to each valued row.
            _Atendimento.InicializaGrid()
            For linha = 0 To DrgServicosAtendimento.Rows.Count - 1
                If DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value > 0 Then
                    _Atendimento.IntServico(linha) = DrgServicosAtendimento.Rows.Item(linha).Cells(0).Value
                    '  Validação de consulta (valor sobe se for além do limite)
                    If _Atendimento.IntServico(linha) = 1 Then 'Consulta sempre é o ítem 1
                        ' Service 1 is checked against the consult limit with principal id 0. A
                        ' refusal ends at fimsub, which clears the form.
                        If Not _Atendimento.ValidaLimiteConsultasOuAtivaBonusExcedente(_Pessoa, oMedicoConveniado, 0) Then GoTo fimsub
                    End If
                    ' VALIDA LIMITE TOTAL DE ATENDIMENTOS POR ATO DO REGISTRO DE SERVIÇOS DE OFTALMO OU OTORRINO
                    If Not bolUsouAutorizacao And Not oMedicoConveniado.Otorrino And Not oMedicoConveniado.Oftalmo And Not oMedicoConveniado.Modo = 3 Then
                        ' Ordinary providers may list each service only once, so a
                        ' ProcuraItemRepetidoNoGrid result above 1 is refused.
                        If ProcuraItemRepetidoNoGrid(DrgServicosAtendimento, _Atendimento.IntServico(linha)) > 1 Then
                            MsgBox("Item (" & DrgServicosAtendimento.Rows.Item(linha).Cells(1).Value & ") foi informado mais de uma vez.", MsgBoxStyle.Information, "Impossível concluir gravação dos atendimento")
                            GoTo Desconecta
                        End If
                    Else
                        ' Authorization saves, Otorrino, Oftalmo and Modo 3 may repeat a service
                        ' up to the TetoAtendimentos that _Servico.Carregar loads for it. Example:
                        ' with a ceiling of 2, a third copy is refused.
                        _Servico.Carregar(_Atendimento.IntServico(linha), oMedicoConveniado, 0D, "", _Pessoa, _setup)
                        If ProcuraItemRepetidoNoGrid(DrgServicosAtendimento, _Atendimento.IntServico(linha)) > _Servico.TetoAtendimentos Then
                            MsgBox("Item (" & DrgServicosAtendimento.Rows.Item(linha).Cells(1).Value & ") foi informado mais vezes que o permitido (" & _Servico.TetoAtendimentos & ").", MsgBoxStyle.Information, "Impossível concluir gravação dos atendimento")
                            GoTo Desconecta
                        End If
                    End If
                    ' VALIDA LIMITE TOTAL DE DESPESAS EXTRA E HOSPITALARES POR ATO DE REGISTRO
                    If (_Atendimento.IntServico(linha) = 16953) Or (_Atendimento.IntServico(linha) = 17846) Then
                        If ProcuraItemRepetidoNoGrid(DrgServicosAtendimento, 16953) <> 0 Then
                            MsgBox("Despesa Extra só podem ser informada uma única vez.")
                            GoTo Desconecta
                        ElseIf ProcuraItemRepetidoNoGrid(DrgServicosAtendimento, 17846) <> 0 Then
                            MsgBox("Despesa Hospitalar só podem ser informada uma única vez.")
                            GoTo Desconecta
                        End If
                        ' Services 16953 and 17846 require an attached file. Without one, the
                        ' upload panel opens and the save stops.
                        If txtArquivoDespesas.Text = "" Then
                            MsgBox("Para Despesa Extra é necessário anexar a discriminação da despesa.")
                            GrpUpload.BringToFront()
                            GrpUpload.Visible = True
                            GoTo Desconecta
                        End If
                    End If
                    _Atendimento.DecValor(linha) = DrgServicosAtendimento.Rows.Item(linha).Cells(3).Value
                    _Atendimento.vnTotalServicosGrid += _Atendimento.DecValor(linha)
                    _Atendimento.vnContaServicosGrid += 1
                End If
            Next
            ' Not binds tighter than And, and And tighter than Or. So this jumps for any provider
            ' outside Modo 2 and 4, and in any Modo when an authorization was used or the
            ' exams-only box is checked. The jump skips the principal-service save and goes
            ' straight to the grid save.
            If Not oMedicoConveniado.Modo = 2 And Not oMedicoConveniado.Modo = 4 Or bolUsouAutorizacao Or chkRegistraSomenteExames.Checked Then GoTo Procedimento_Odontologico
        End If

        '  Verifica se serviço cadastrado como exame para não exigir consulta médica. 
        If vbModoOFFLine And oMedicoConveniado.FazExameNoConsultorio Then
            ' Yes registers only the exam: a combo or grid procedure is required, and control
            ' skips to the grid save. No keeps the principal-service save and asks the user to
            ' confirm a consult-only record when nothing else was entered.
            If MsgBox("O modo Offline com registro de exames ativado permite registrar exames sem a consulta médica. Deseja registrar somente o procedimento (exame) ?", MsgBoxStyle.YesNo, "Registro  Offline") = MsgBoxResult.Yes Then
                If cmbProcedimento.SelectedIndex = -1 And _Atendimento.vnContaServicosGrid = 0 Then
                    MsgBox("Selecione um procedimento !", MsgBoxStyle.Information, "Impossível registrar procedimento !")
                    GoTo Desconecta
                End If
                GoTo Procedimento_Odontologico
            Else
                If cmbProcedimento.SelectedIndex = -1 And _Atendimento.vnContaServicosGrid = 0 Then
                    If MsgBox("Nenhum procedimento médico foi informado, registrar somente a consulta médica ?", MsgBoxStyle.YesNo, "Registro  Offline") = MsgBoxResult.No Then
                        GoTo Desconecta
                    End If
                End If
            End If
        End If

        '  Verifica modelo sem o GRID
        '  Validação de consulta (valor sobe se for além do limite)
        If Not _Atendimento.ValidaLimiteConsultasOuAtivaBonusExcedente(_Pessoa, oMedicoConveniado, _ServicoPrincipal.Id) Then GoTo Desconecta
        ' Verificação de login em caso de suporte HotLine
        If _u.Login = "" Then _u.Login = IdGlo_Medico
        'caixa de mensagem de confirmação para usuário suporte.
        If (_u.vbUsuarioSuporte Or _u.vbUsuarioCadastro Or oMedicoConveniado.FazExameNoConsultorio Or cmbMedico.Items.Count > 1) AndAlso
            (MsgBox("Deseja realmente gravar o atendimento realizado por " & oMedicoConveniado.Nome & " para " & _Pessoa.Nome & " ?", MsgBoxStyle.YesNo, "Confirme a operação de gravação.") = MsgBoxResult.No) Then
            GoTo fimsub
        End If

        ' Para digitações com mais de 1 atendimento, pode não existir um Servico principal
        _Atendimento.ValorServicoPrincipal = _ServicoPrincipal.Valor
        _Atendimento.ValorServicoPrincipalPrestador = _ServicoPrincipal.ValorPrestador
        _Atendimento.ValorServicoPrincipalContribuinte = _ServicoPrincipal.ValorContribuinte
        If _Atendimento.StrTipoConsulta = "E" Then _Atendimento.ValorServicoPrincipalContribuinte = _ServicoPrincipal.ValorExcedente
        'caixa de upload para determinados casos:
        If _Atendimento.BolGravidaAutorizada Or (oMedicoConveniado.Pericia And _ServicoPrincipal.Id = 17848) Then
            ' The Pericia release for service 17848 lasts 30 days, counted the same way as the
            ' service 42 release.
            If (oMedicoConveniado.Pericia And _ServicoPrincipal.Id = 17848) And _Pessoa.DataLiberaçãoPericia.AddDays(30) < _s.DataServidor Then
                MsgBox("A Liberação para Perícia do paciente expirou. Procure a PELRENOR para verificação!")
                GoTo Desconecta
            End If
            ' Upload type 'P' is set here. Without a file the user may still save after
            ' confirming; answering No opens the upload panel and stops.
            StrTipoUpLoad = "P"
            If txtArquivoDespesas.Text = "" Then
                Dim MsgGravida As String = "Para gestantes em 37 Semana é necessário anexar a prescrição médica!  "
                If oMedicoConveniado.Pericia Then MsgGravida = "Para perícia é necessário anexar a prescrição médica."
                MsgGravida = MsgGravida & "A prescrição é indispensável ao fechamento financeiro e recebimento dos servicos prestados. A prescrição pode ser informada em outro momento." & vbCr & "Deseja prosseguir e registrar o atendimento ? "
                If MsgBox(MsgGravida, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    GrpUpload.Visible = True
                    GrpUpload.BringToFront()
                    txtArquivoDespesas.Focus()
                    GoTo Desconecta
                End If
            End If
        End If

        ' First save, for the principal service. A result of 0 means no record was created, and
        ' the save stops at Desconecta.
        IdUltimoAtendimento = _Atendimento.GravarAtendimento(_Pessoa, oMedicoConveniado, _ServicoPrincipal.Id, _Atendimento.StrTipoConsulta, oMedicoConveniado.Categoria)
        If IdUltimoAtendimento = 0 Then
            MsgBox("Não foi possível concluir o registro do atendimento. Identificador 0.")
            GoTo Desconecta
        Else
            MsgBox("Atendimento registrado com Sucesso. Identificador N. " & IdUltimoAtendimento)

            ' Providers without the grid, or in Modo 4, stop after this single record and go to
            ' upload. Grid providers print a receipt here and then save the grid services as a
            ' second record.
            If (Not oMedicoConveniado.UsaGrid) Or oMedicoConveniado.Modo = 4 Then GoTo UpLoadAtendimento
            ImprimirComprovante()
        End If
        ' Modo procedimentos odontologicos 
Procedimento_Odontologico:
        ' Procedimento_Odontologico is the grid save. Providers without a principal service, or in
        ' exams-only mode, must have a non-zero grid total. Exam-in-office or Modo 4 providers
        ' with an empty grid finish at fimsub without a second record.
        If Not oMedicoConveniado.UsaServicoPrincipal Or chkRegistraSomenteExames.Checked Then
            If _Atendimento.vnTotalServicosGrid = 0 Then
                MsgBox("Obrigatório informar um procedimento.", MsgBoxStyle.Information, "Informe um procedimento.")
                cmbProcedimento.Focus()
                GoTo Desconecta
            End If
        ElseIf (oMedicoConveniado.FazExameNoConsultorio Or oMedicoConveniado.Modo = 4) And _Atendimento.vnTotalServicosGrid = 0 Then
            GoTo fimsub
        End If

        ' Grava ainda se não tiver exames porque ainda vai usar uma Guia LIVRE PARA CONSULTA
        If oMedicoConveniado.Modo = 3 Or oMedicoConveniado.Modo = 5 Or oMedicoConveniado.Modo = 1 Or _
        (oMedicoConveniado.Modo = 2 And oMedicoConveniado.FazExameNoConsultorio) Or _
        (oMedicoConveniado.Modo = 2 And IntAutorizacaoHospitalar > 0) Then
            ' The upload type is 'D' for hospital-authorization or Modo 1 providers and 'P'
            ' otherwise. Without a file, hospital cases are offered the upload panel (Yes stops
            ' the save), and other cases may decline to proceed (No stops it).
            StrTipoUpLoad = "P"
            If (oMedicoConveniado.UsaAutorizacaoHospitalar Or oMedicoConveniado.Modo = 1) Then StrTipoUpLoad = "D"
            If txtArquivoDespesas.Text = "" Then
                If (oMedicoConveniado.UsaAutorizacaoHospitalar Or oMedicoConveniado.Modo = 1) Then
                    Dim MsgHospita As String = "Procedimentos com Guia de Autorização necessitam "
                    If oMedicoConveniado.Modo = 1 Then MsgHospita = "Para Atendimento Hospitalar é necessário "
                    If MsgBox(MsgHospita & "anexar a discriminação das despesas! Isso é indispensável ao fechamento financeiro e recebimento dos servicos prestados, porém pode ser informada em outro momento." & vbCr & "Deseja realizar o UpLoad agora ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        GrpUpload.Visible = True
                        GrpUpload.BringToFront()
                        txtArquivoDespesas.Focus()
                        GoTo Desconecta
                    End If
                Else
                    ShowMessage("Para exames/procedimentos é OBRIGATÓRIO anexar a prescrição médica!  Este atendimento ficará PENDENTE e somente será disponibilizado para pagamento quando ocorrer o UPLOAD da prescrição. A prescrição poderá ser informada a qualquer dia dentro do mês do atendimento." & vbCr & "Deseja prosseguir e registrar o atendimento ? ", "Atenção !")
                    If MsgBox("Deseja prosseguir e registrar o atendimento ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        GrpUpload.Visible = True
                        GrpUpload.BringToFront()
                        txtArquivoDespesas.Focus()
                        GoTo Desconecta
                    End If
                End If
            End If
        End If
        ' Modo 3 without a file is saved with type 'P', matching the pending warning shown above.
        If txtArquivoDespesas.Text = "" And oMedicoConveniado.Modo = 3 Then
            _Atendimento.StrTipoConsulta = "P"
        End If

        ' Second save with service 0, so only the grid slots carry services. A result of 0 leaves
        ' through Desconecta without a message.
        IdUltimoAtendimento = _Atendimento.GravarAtendimento(_Pessoa, oMedicoConveniado, 0, _Atendimento.StrTipoConsulta, oMedicoConveniado.Categoria)
        If IdUltimoAtendimento = 0 Then
            GoTo Desconecta
        Else
            If oMedicoConveniado.Modo = 3 Then
                MsgBox("Exames registrado(s) com Sucesso. Identificador N. " & IdUltimoAtendimento)
            ElseIf oMedicoConveniado.Modo = 4 Then
                MsgBox("Registrado realizado com Sucesso. Identificador N. " & IdUltimoAtendimento)
            Else : MsgBox("Procedimento registrado(s) com Sucesso. Identificador N. " & IdUltimoAtendimento)
            End If
        End If
UpLoadAtendimento:
        ' The upload runs for new saves and corrections alike whenever a file path has been
        ' filled.
        If txtArquivoDespesas.Text <> "" Then
            _t.AtualizaGridLog(LogList, "iniciando upload de comprovantes. aguarde a conclusão do processo.")
            '  apagar upload em caso de correção
            If BolCorrecao Then
                ' For a correction, earlier uploads with the same type, record and provider are
                ' deleted first, so the new file replaces them.
                _PG.Conectar(True)
                _PG.Execute("delete from upload where identificador='" & IdAtendimentoCorrecao & "' and tipo='" & StrTipoUpLoad & "' and id_prestador=" & oMedicoConveniado.Id, True)
                _PG.Desconectar()
            End If
            NotifyIcon1.Visible = True
            ' The arguments are the provider, upload type, record id, file path, provider mode,
            ' the current login and IP, and today's date; the round trip through ToShortDateString
            ' drops the time, which is passed separately as short time text.
            If (_PG.InsereArquivoBinario(oMedicoConveniado.Id,
                                        StrTipoUpLoad,
                                        _Atendimento.IdAtendimento,
                                        txtArquivoDespesas.Text,
                                        oMedicoConveniado.Modo,
                                        Nothing,
                                        _u.Login,
                                        _t.ObtemEnderecoIP,
                                        CDate(Date.Now.ToShortDateString),
                                        Date.Now.ToShortTimeString, "P", "")) Then MsgBox("Upload realizado com sucesso.")
            NotifyIcon1.Visible = False
        End If
        Me.Cursor = Cursors.Default
        ' Every path that reaches this point prints a receipt, corrections included.
        ImprimirComprovante()
        'Avisa paciente se matricula estiver com problema de finaliadde (só lembra no mês anterior
        If oMedicoConveniado.Modo <> 4 And _Pessoa.DataRecadastramento.Year < 2024 And _Pessoa.DataNascimentoTitular.Month < _s.DataServidor.Month Then
            _SMS.idCliente = 1
            _SMS.vsRemetente = _e.Nome
            _SMS.vsProvedorSMS = ""
            If _SMS.Inicializa Then
                _SMS.vsDestino = _Pessoa.Celular
                _PG.Conectar(True)
                ' Each active person on the matricula gets an alteracao row before all of them are
                ' set to 'S'. Taking substring from 12 for 5 of the timestamp text yields HH:MM,
                ' because PostgreSQL prints it as YYYY-MM-DD HH:MM:SS, which puts the hour at
                ' character 12.
                drTemp = _PG.DrQuery("SELECT id_pessoa FROM pessoas where situacao='A' and matricula='" & Replace(CmbMatricula.Text, "'", "''") & "'", True)
                If drTemp.HasRows Then
                    Do While drTemp.Read
                        _PG.Execute("insert into alteracao (id_usuario ,motivo ,reativo ,login ,ip ,dt_alteracao,hr_alteracao) values (" & _
                                    drTemp(0) & ",'Suspensão automatica via solsalia por falta de recadastramento','S','" & Replace(_u.Login, "'", "''") & "','" & _
                                    _s.IP & "',current_date,substring(cast(current_timestamp as text) from 12 for 5))", True)
                    Loop
                End If
                _PG.Execute("update pessoas set situacao='S' where situacao='A' and matricula='" & Replace(_Pessoa.Matricula, "'", "''") & "'", True)
                _PG.Desconectar()
                _SMS.vsMensagem = "Atencao, voce nao realizou recadastramento no FAM em 2024, atendimentos serao suspensos a partir de 01/02/24. Compareca com URGENCIA" & ChrW(160) & "ao" & ChrW(160) & "Pelrenor."
                If _SMS.vsDestino <> "" Then _SMS.EnviarMensagem(0)
                ' The YesNo answer is not read, so either button just closes the notice.
                MsgBox("A matricula deste paciente necessita de atualização de cadastro, por favor informe o paciente que HOJE a consulta foi autorizada, MAS, apartir deste aviso, a matricula estará suspensa até a atualização, que deve ser realizada na PELRENOR. Por Favor confirme que informou o paciente.", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso ao Paciente")
            End If
        End If
fimsub:
        ' aviso de lembrança de cobrança de exame de otorrino
        If oMedicoConveniado.Otorrino Or oMedicoConveniado.Oftalmo Then
            _SMS.idCliente = 1
            _SMS.vsRemetente = _e.Nome
            _SMS.vsProvedorSMS = ""
            If _SMS.Inicializa Then
                _SMS.vsDestino = _Pessoa.Celular
                ' This long text is always replaced, because the If/Else below sets one of the two
                ' short messages whenever this block runs.
                _SMS.vsMensagem = " ATENÇÃO! A PARTIR DE 01/10/2022, NÃO DEVE SER PAGO NENHUM VALOR REFERENTE A EXAMES DE OTORRINOLARINGOLOGIA REALIZADOS EM CONSULTÓRIO. QUANDO FOREM REALIZADOS, OS VALORES VIRÃO DESCONTADOS EM CONTRACHEQUE. "
                If oMedicoConveniado.Otorrino Then
                    _SMS.vsMensagem = "Atenção, NÃO PAGAR EXAME/PROC. OTORRINO EM CONSULTÓRIO. DESCONTO CONTRACHEQUE."
                Else
                    _SMS.vsMensagem = "Atenção, NÃO PAGAR EXAME/PROC. DE OFTALMO EM CONSULTÓRIO. DESCONTO CONTRACHEQUE."
                End If
                _SMS.EnviarMensagem(0)
            End If
        End If
        ' Clearing the last-send fields and the form ends the attempt, and execution then falls
        ' into Desconecta.
        UltimoEnvioTempo = Nothing
        UltimoEnvioPessoa = 0
        LimpaNovoAtendimento()
Desconecta:
        ' Desconecta closes the connection on every route that reaches the labels. The form is
        ' cleared again only when IdUltimoAtendimento is above 0.
        _PG.Desconectar()
        If (IdUltimoAtendimento > 0) Then LimpaNovoAtendimento()
    End Sub

End Class
