Option Explicit On
Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form up for the provider in oMedicoConveniado, choosing tabs, service lists and
    ''' enabled controls by its Modo (2 single consultation, 1/3/5 typed items in a grid, 4 a combo
    ''' of the provider's services). It then loads the provider picture and star rating, shows
    ''' documentation and attendance alerts, and copies logging options. The dentist case jumps
    ''' straight to VerificaPendencias, so it gets no picture or rating.
    ''' </summary>
    Public Sub ConfiguraConveniado()
        ' Remote authorization starts enabled for every mode; only the physiotherapist branch
        ' below turns it off again.
        frmMain.AutorizaçãoRemotaToolStripMenuItem.Enabled = True
        BtnAutorizacao.Enabled = False
        BtnImportarDespesas.Visible = False
        BolCarregandoCombo = False
        DatAtendimento.Value = Now()
        _Atendimento.Inicializar()
        mskTotal.Text = _Atendimento.TotalAtendimento().ToString
        ' All four optional tabs are removed first so each mode adds back only its own pages, in
        ' its own order. The tab control stays disabled until a mode branch enables it.
        TabAtendimento.TabPages.Remove(TabPrincipal)
        TabAtendimento.TabPages.Remove(TabOdontologico)
        TabAtendimento.TabPages.Remove(TabHospitalar)
        TabAtendimento.TabPages.Remove(TabExamesVinculados)
        TabAtendimento.Enabled = False
        'NO MODO 1 (HOSPITALAR) A ABA PRINCIPAL FICA BLOQUEADA ATÉ O BOTÃO INFORMAR DESPESAS
        TabPrincipal.Enabled = True
        ' A fresh object keeps a previous provider's main service id and value from carrying over
        ' into this setup.
        _ServicoPrincipal = New ClsServico
        BtnAlerta.Visible = False
        BtnGravar.Enabled = False
        DatAtendimento.Enabled = False
        GrpServicoCombo.Visible = False
        GrpServicoInformado.Visible = False
        GrpGridServicos.Visible = False
        GrpUpload.Visible = False
        GrpUpload.Text = "Upload de comprovantes, informe o arquivo de DESPESAS em PDF/JPG/JPEG."
        GrpBiometria.Visible = True
        Cursor = Cursors.WaitCursor
        chkRegistraSomenteExames.Visible = False

        If oMedicoConveniado.LiberaCorrecoes Then
            frmMain.CorreçõesEmProcedimentosToolStripMenuItem.Visible = True
        Else
            frmMain.CorreçõesEmProcedimentosToolStripMenuItem.Visible = False
        End If
        Me.cmbProcedimento.Items.Clear()
        cmbProcedimento.Enabled = True
        mskValor.Enabled = True
        cmbProcedimento.DropDownStyle = ComboBoxStyle.DropDownList
        ' With UsaServicoPrincipal, the typed-service and grid groups are moved and shrunk to fit
        ' under the combo group. For example, the grid starts at y 125 and is 179 high, so it ends
        ' at 304.
        If oMedicoConveniado.UsaGrid Then
            Me.GrpServicoInformado.Visible = True
            GrpServicoInformado.Enabled = True
            Me.GrpGridServicos.Visible = True
            GrpGridServicos.Enabled = True
            TabAtendimento.Enabled = True
            TabPrincipal.Enabled = True
            Me.DrgServicosAtendimento.Enabled = True
            If oMedicoConveniado.UsaServicoPrincipal Then
                Me.GrpServicoInformado.Location = New System.Drawing.Point(12, 70)
                Me.GrpGridServicos.Location = New System.Drawing.Point(12, 125)
                Me.GrpGridServicos.Height = 179
                Me.DrgServicosAtendimento.Height = 153
            End If
        End If

        ' Mode 2 puts exactly one main service in cmbProcedimento, chosen by profession. Doctors
        ' may also get the two optional extra items.
        If oMedicoConveniado.Modo = 2 Then
            'Caso seja um médico liberar somente consulta médica por enquanto
            If oMedicoConveniado.Fisioterapeuta Then
                _ServicoPrincipal.Id = 16981
                cmbProcedimento.Items.Add(New ComboData(_ServicoPrincipal.Id, "FISIOTERAPIA"))
                Me.btnConsultarSessoes.Visible = True
                frmMain.RegistroDePacotesToolStripMenuItem.Visible = True
                frmMain.ResumoDePacotesToolStripMenuItem.Visible = True
                frmMain.AutorizaçãoRemotaToolStripMenuItem.Enabled = False
            ElseIf oMedicoConveniado.Nutricionista Then
                _ServicoPrincipal.Id = 16999
                cmbProcedimento.Items.Add(New ComboData(_ServicoPrincipal.Id, "CONSULTA NUTRICIONISTA"))
            ElseIf oMedicoConveniado.Dentista Then
                ' Each option's text is the ASCII description plus " , R$ " and the value when the
                ' value is above zero. For example, a service priced 50 shows as its description
                ' followed by " , R$ 50", and a zero-priced one shows the description alone.
                StrGloSQL = "SELECT servico.id_servico, to_ascii(descricao,'LATIN1') || case when valor > 0 then ' , R$ '|| valor else '' end FROM servico inner join prestador_servicos on servico.id_servico=prestador_servicos.id_servico where prestador_servicos.id_prestador=" & IdGlo_Medico & " and servico.ativo='S' "
                BolCarregandoCombo = True
                _t.CarregaCombo(CmbProcedimentosOdontologicos, StrGloSQL)
                TabAtendimento.TabPages.Add(TabOdontologico)
                TabAtendimento.SelectedIndex = 1
                TabAtendimento.Enabled = True
                TabOdontologico.Enabled = True
                ' Skips the main-tab, picture and rating steps and goes straight to the
                ' pending-item checks.
                GoTo VerificaPendencias
            Else
                _ServicoPrincipal.Id = 1
                cmbProcedimento.Items.Add(New ComboData(_ServicoPrincipal.Id, "CONSULTA MÉDICA"))
                If oMedicoConveniado.UsaAutorizacaoHospitalar Then
                    Me.BtnAutorizacao.Enabled = True
                End If
                If oMedicoConveniado.Pericia Then
                    cmbProcedimento.Items.Add(New ComboData(17848, "PERÍCIA MÉDICA"))
                End If
                If oMedicoConveniado.ConsultaCampanha Then
                    cmbProcedimento.Items.Add(New ComboData(17864, "CONSULTA CAMPANHA"))
                End If
            End If
            TabAtendimento.TabPages.Add(TabPrincipal)
            TabAtendimento.Enabled = True
            TabAtendimento.SelectedIndex = 0

            ' Selects the first item added above, which is always the profession's main service,
            ' so _ServicoPrincipal.Id matches the selection.
            cmbProcedimento.SelectedIndex = 0
            GrpServicoCombo.Visible = True
            ' The value is read from the loaded service and then locked, so the user cannot change
            ' the price of the main service.
            _ServicoPrincipal.Carregar(_ServicoPrincipal.Id, oMedicoConveniado, 0, "", _Pessoa, _setup)
            mskValor.Text = _ServicoPrincipal.Valor
            mskValor.Enabled = False
            _Atendimento.ValorServicoPrincipal = _ServicoPrincipal.Valor
            mskTotal.Text = _Atendimento.TotalAtendimento().ToString
            ' The exam-only checkbox appears only when the provider does exams in the office and
            ' any of its four specialty fields holds one of the listed codes.
            If oMedicoConveniado.FazExameNoConsultorio And (oMedicoConveniado.Especialidade = 23 Or oMedicoConveniado.Especialidade2 = 23 Or oMedicoConveniado.Especialidade3 = 23 Or oMedicoConveniado.Especialidade4 = 23 Or
                                                            oMedicoConveniado.Especialidade = 3 Or oMedicoConveniado.Especialidade2 = 3 Or oMedicoConveniado.Especialidade3 = 3 Or oMedicoConveniado.Especialidade4 = 3 Or
                                                            oMedicoConveniado.Especialidade = 36 Or oMedicoConveniado.Especialidade2 = 36 Or oMedicoConveniado.Especialidade3 = 36 Or oMedicoConveniado.Especialidade4 = 36 Or
                                                            oMedicoConveniado.Especialidade = 20 Or oMedicoConveniado.Especialidade2 = 20 Or oMedicoConveniado.Especialidade3 = 20 Or oMedicoConveniado.Especialidade4 = 20) Then
                chkRegistraSomenteExames.Visible = True
            End If

        ElseIf oMedicoConveniado.Modo = 3 Or oMedicoConveniado.Modo = 1 Or oMedicoConveniado.Modo = 5 Then
            TabAtendimento.Enabled = True
            TabAtendimento.TabPages.Add(TabPrincipal)
            TabAtendimento.SelectedIndex = 0
            TabAtendimento.SelectedTab.Text = "Exames"
            BtnImportarDespesas.Visible = True
            If oMedicoConveniado.Modo = 1 Then
                ' SelectedTab is still TabPrincipal here, so its caption becomes "Atendimento
                ' Hospitalar". It is then moved to second place, giving the tab order Hospitalar,
                ' Principal, ExamesVinculados.
                TabAtendimento.SelectedTab.Text = "Atendimento Hospitalar"
                TabAtendimento.TabPages.Remove(TabPrincipal)
                TabAtendimento.TabPages.Add(TabHospitalar)
                TabAtendimento.TabPages.Add(TabPrincipal)
                TabAtendimento.TabPages.Add(TabExamesVinculados)
                ' In mode 1 the main tab stays disabled until despesas are informed, as the note
                ' near the top says.
                TabPrincipal.Enabled = False
                Me.GrpServicoInformado.Text = "Informe serviços, produtos, materiais ou taxas utilizados."
                Me.GrpGridServicos.Text = "Itens Informados"
            End If
            If oMedicoConveniado.Modo = 5 Then
                TabAtendimento.SelectedTab.Text = "Procedimentos"
            End If
            Me.GrpServicoInformado.Visible = True
            Me.GrpGridServicos.Visible = True
            If oMedicoConveniado.UsaAutorizacaoHospitalar Then
            End If


            Me.TxtServico.Focus()
            If oMedicoConveniado.UsaAutorizacaoHospitalar Then
                Me.BtnAutorizacao.Enabled = True
            End If
            GrpUpload.Text = "Upload de Pedido/Prescrição Médica, informe o arquivo em PDF."
            ' Direct entry puts the form in offline mode, lets the user pick the date and save
            ' without biometrics, and hides the biometric group.
            If oMedicoConveniado.LiberaDigitacaoDireta Then
                vbModoOFFLine = True
                Me.BtnGravar.Enabled = True
                Me.DatAtendimento.Enabled = True
                ' With a one-space custom format the picker displays no date text, even though its
                ' value is set from the server date on the next line.
                Me.DatAtendimento.CustomFormat = " "
                Me.DatAtendimento.Format = DateTimePickerFormat.Custom
                Me.DatAtendimento.Text = _s.DataServidor
                BolLeitorBiometricoAtivado = False
                Me.GrpBiometria.Visible = False
            End If
            LimpaServicos()
        ElseIf oMedicoConveniado.Modo = 4 Then
            TabAtendimento.TabPages.Add(TabPrincipal)
            TabAtendimento.SelectedIndex = 0
            TabAtendimento.Enabled = True
            Me.GrpServicoCombo.Visible = True
            chkRegistraSomenteExames.Visible = True
            chkRegistraSomenteExames.Text = "Somente Despesas Extras"
            chkRegistraSomenteExames.Checked = False
            Me.GrpServicoInformado.Enabled = False
            Me.GrpGridServicos.Enabled = False
            ' With order "C" the CBHPM chapter comes first, as "chapter-description"; otherwise it
            ' follows, as "description-chapter". Both lists end with ", R$ value" when the value
            ' is positive, and both are sorted by the displayed text.
            If oMedicoConveniado.OrdemClassificacaoServicos = "C" Then
                StrGloSQL = " Select servico.id_servico, Case when cbhpm_capitulo > '0' then cbhpm_capitulo || '-' else '' end || to_ascii(descricao,'LATIN1') || Case when valor > 0 then ' , R$ '|| valor else '' end  From servico inner Join prestador_servicos On servico.id_servico=prestador_servicos.id_servico Where prestador_servicos.id_prestador= " & IdGlo_Medico & " and servico.ativo='S' Order By 2"
            Else
                StrGloSQL = " Select servico.id_servico, to_ascii(descricao,'LATIN1') || Case when cbhpm_capitulo > '0' then '-' || cbhpm_capitulo else '' end || Case when valor > 0 then ' , R$ '|| valor else '' end  From servico inner Join prestador_servicos On servico.id_servico=prestador_servicos.id_servico Where prestador_servicos.id_prestador= " & IdGlo_Medico & " and servico.ativo='S' Order By 2"
            End If

            BolCarregandoCombo = True
            ' Both queries end in " Order By 2", so this replace adds the exclusion of service
            ' 16953 to whichever query was chosen.
            StrGloSQL = Replace(StrGloSQL, " Order By 2", " and prestador_servicos.id_servico<>16953 Order By 2")
            _t.CarregaCombo(cmbProcedimento, StrGloSQL)
            ' With no services the three messages are shown and End terminates the whole
            ' application.
            If cmbProcedimento.Items.Count = 0 Then
                MsgBox("Nenhum exame/procedimento foi localizado para o Prestador de Serviço selecionado.")
                MsgBox("O modo Pronto Atendimento não funciona sem que existam procedimentos vinculados ao Prestador, cadastre os serviços do Prestador ou procure apoio técnico.")
                MsgBox("Nenhum atendimento será permitido até a solução do problema.")
                End
            End If
        End If
        ' The picture and ratings belong to the financial responsible when one is set, otherwise
        ' to the provider itself. PicPrestador_Click picks the id the same way.
        Dim iIdGED As Integer = oMedicoConveniado.Id
        If oMedicoConveniado.ResponsavelFinanceiro_Id > 0 Then
            iIdGED = oMedicoConveniado.ResponsavelFinanceiro_Id
        End If
        ' Any failure to load or decode the document image hides the picture and widens the
        ' provider combo into its space. The combo's right edge moves only from 422 (78 + 344) to
        ' 425 (8 + 417).
        Try
            Dim buffer() As Byte = CarregaDocumentoGED(34, iIdGED)
            Dim ms As New IO.MemoryStream(buffer)
            PicPrestador.Image = Image.FromStream(ms)
            PicPrestador.Visible = True
            cmbMedico.Location = New Point(78, 14)
            cmbMedico.Width = 344
        Catch ex As Exception
            PicPrestador.Image = Nothing
            PicPrestador.Visible = False
            cmbMedico.Location = New Point(8, 14)
            cmbMedico.Width = 417
        End Try
        Try
            ' All five stars start empty with the "no evaluation" tooltip. These defaults remain
            ' if anything below fails, since the Catch does nothing.
            Dim strMsg As String = "Sua avaliação conforme opinião dos pacientes, NENHUMA avaliação realizada!"
            toolTip3.SetToolTip(Me.PicEstrelaCheia1, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaVazia1, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaCheia2, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaVazia2, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaCheia3, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaVazia3, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaCheia4, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaVazia4, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaCheia5, strMsg)
            toolTip3.SetToolTip(Me.PicEstrelaVazia5, strMsg)
            Me.PicEstrelaCheia1.Visible = False
            Me.PicEstrelaVazia1.Visible = True
            Me.PicEstrelaCheia2.Visible = False
            Me.PicEstrelaVazia2.Visible = True
            Me.PicEstrelaCheia3.Visible = False
            Me.PicEstrelaVazia3.Visible = True
            Me.PicEstrelaCheia4.Visible = False
            Me.PicEstrelaVazia4.Visible = True
            Me.PicEstrelaCheia5.Visible = False
            Me.PicEstrelaVazia5.Visible = True


            ' The id is sent as Base64 of its decimal text; for example, id 12 becomes "MTI=". The
            ' u parameter is the result of _s.CriptaLogin for the current user.
            Avaliacao_Ahref = "https://sistema.example/php/viewAtendimentoAvaliaçoes.php?" & "id=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(iIdGED.ToString)) & "&origem=Solsalia&" & "u=" & _s.CriptaLogin(_u.Login, _u.Senha)

            ' The average is the sum of ratings divided by their count, and star n is filled when
            ' the average is at least n. For example, a sum of 14 over 4 ratings gives 3.5, so
            ' stars 1 to 3 are filled and 4 and 5 stay empty.
            Dim fMedia As Single = 0
            ds = _PG.DsQuery("SELECT count(*), sum(avaliacao) FROM atendimento_satisfacao where id_prestador=" & iIdGED)
            Dim iCount As Integer = ds.Tables(0).Rows.Count
            If iCount > 0 Then
                ' Both values are compared as text converted to numbers. When the provider has no
                ' ratings the sum is null, its text is empty, the conversion fails, and the Catch
                ' leaves the default stars.
                If ds.Tables(0).Rows(0).Item(1).ToString > 0 And ds.Tables(0).Rows(0).Item(0).ToString > 0 Then
                    fMedia = ds.Tables(0).Rows(0).Item(1).ToString / ds.Tables(0).Rows(0).Item(0).ToString
                    If fMedia >= 1 Then
                        Me.PicEstrelaCheia1.Visible = True
                        Me.PicEstrelaVazia1.Visible = False
                    End If
                    If fMedia >= 2 Then
                        Me.PicEstrelaCheia2.Visible = True
                        Me.PicEstrelaVazia2.Visible = False
                    End If
                    If fMedia >= 3 Then
                        Me.PicEstrelaCheia3.Visible = True
                        Me.PicEstrelaVazia3.Visible = False
                    End If
                    If fMedia >= 4 Then
                        Me.PicEstrelaCheia4.Visible = True
                        Me.PicEstrelaVazia4.Visible = False
                    End If
                    If fMedia >= 5 Then
                        Me.PicEstrelaCheia5.Visible = True
                        Me.PicEstrelaVazia5.Visible = False
                    End If
                End If

                ' Reached only after the check above completes, so the "click for details" tooltip
                ' appears only when the rating query was read without error.
                strMsg = "Sua avaliação conforme opinião dos pacientes, Clique aqui para ver detalhes."
                toolTip3.SetToolTip(Me.PicEstrelaCheia1, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaVazia1, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaCheia2, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaVazia2, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaCheia3, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaVazia3, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaCheia4, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaVazia4, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaCheia5, strMsg)
                toolTip3.SetToolTip(Me.PicEstrelaVazia5, strMsg)

            Else

            End If
        Catch ex As Exception

        End Try

' Reached by normal flow from every mode and by the dentist GoTo, so these checks run for every
' provider.
VerificaPendencias:
        ' Each check's alert is shown in its own message box and appended to AlertaTotal, followed
        ' by two blank lines.
        oMedicoConveniado.VerificaSituacaoDocumentacao()
        AlertaTotal = ""
        If oMedicoConveniado.Alerta <> "" Then
            BtnAlerta.Visible = True
            MsgBox(oMedicoConveniado.Alerta, MsgBoxStyle.Information, Application.ProductName & "-" & Application.ProductVersion & " Alerta de Pendências")
            AlertaTotal = oMedicoConveniado.Alerta & vbNewLine & vbNewLine
            ' Clearing the first alert keeps it from being shown and appended again after the
            ' second check.
            oMedicoConveniado.Alerta = ""
        End If
        oMedicoConveniado.VerificaSituacaoAtendimentos()
        If oMedicoConveniado.Alerta <> "" Then
            BtnAlerta.Visible = True
            MsgBox(oMedicoConveniado.Alerta, MsgBoxStyle.Information, Application.ProductName & "-" & Application.ProductVersion & " Alerta de Pendências")
            AlertaTotal &= oMedicoConveniado.Alerta & vbNewLine & vbNewLine
        End If


        ' Logging settings follow the provider chosen here. The wait cursor set at the top is
        ' reset only at this point.
        _e.UsaLogLocalTXT = oMedicoConveniado.UsaLogLocal
        _s.idEmpresa = oMedicoConveniado.Id
        _s.UsaLogRemoto = oMedicoConveniado.UsaLogLocal
        _s.UsaRastreamentoLog = False
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Every star, filled or empty, opens the same rating page built in ConfiguraConveniado.
    ''' </summary>
    Private Sub PicEstrelaCheia1_Click(sender As Object, e As EventArgs) Handles PicEstrelaCheia1.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaCheia2_Click(sender As Object, e As EventArgs) Handles PicEstrelaCheia2.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaCheia3_Click(sender As Object, e As EventArgs) Handles PicEstrelaCheia3.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaCheia4_Click(sender As Object, e As EventArgs) Handles PicEstrelaCheia4.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaCheia5_Click(sender As Object, e As EventArgs) Handles PicEstrelaCheia5.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaVazia1_Click(sender As Object, e As EventArgs) Handles PicEstrelaVazia1.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub grpStatus_Enter(sender As Object, e As EventArgs) Handles grpStatus.Enter

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub PicEstrelaVazia2_Click(sender As Object, e As EventArgs) Handles PicEstrelaVazia2.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaVazia3_Click(sender As Object, e As EventArgs) Handles PicEstrelaVazia3.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaVazia4_Click(sender As Object, e As EventArgs) Handles PicEstrelaVazia4.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicEstrelaVazia5_Click(sender As Object, e As EventArgs) Handles PicEstrelaVazia5.Click
        AbreEndereco(Avaliacao_Ahref)
    End Sub

    Private Sub PicPrestador_Click(sender As Object, e As EventArgs) Handles PicPrestador.Click
        ' Shows document type 34 for the same id used to load the picture in ConfiguraConveniado.
        MostraDocumento(34, "", If(oMedicoConveniado.ResponsavelFinanceiro_Id > 0, oMedicoConveniado.ResponsavelFinanceiro_Id, oMedicoConveniado.Id))
    End Sub

    ''' <summary>
    ''' An NFSe belongs to a saved attendance. If one is already uploaded it is shown; otherwise the
    ''' user may pick an XML, which is validated and then, after confirmation, uploaded.
    ''' </summary>
    Private Sub PicNFSe_Click(sender As Object, e As EventArgs) Handles PicNFSe.Click
        Dim strArquivo As String = ""

        If _Atendimento.IdAtendimento = 0 Then
            MsgBox("É necessário existir um atendimento válido para prosseguir.")
            Exit Sub
        End If

        If IdUploadNFSe > 0 Then
            MostraDocumento(IdUploadNFSe, "", 0)
        Else
            If MsgBox("XML não localizado, deseja informar agora ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                strArquivo = _t.BuscarArquivo(1)
                If strArquivo <> "" Then
                    If strArquivo <> "" Then
                        ' Month and year come from the local clock at the moment of the click, for
                        ' both validation and upload.
                        If _t.ValidarXMLPaciente(strArquivo, _Atendimento.IdAtendimento, Now().Month, Now().Year) Then
                            If MsgBox("Salvar arquivo informado ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                ' The icon shows the result: imgNFSeOK when the upload returned
                                ' True, imgNFSe when it returned False.
                                If Not _t.GravarUpload(1, strArquivo, 43, _Atendimento.IdAtendimento, Now().Month, Now().Year) Then
                                    Me.PicNFSe.Image = imgNFSe
                                Else
                                    Me.PicNFSe.Image = imgNFSeOK
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub PicPrescricao_Click(sender As Object, e As EventArgs) Handles PicPrescricao.Click
        ' With an upload already linked, the upload panel is hidden and the document is opened
        ' both in the viewer and as a web page.
        If idUploadAtendimento > 0 Then
            GrpUpload.Visible = False
            MostraDocumento(idUploadAtendimento, "", 0)
            MostrarPaginaWeb("http://sistema.example/php/viewGED.php?id_p=1&id_upload=" & idUploadAtendimento, 0, "Instituto Exemplo - Fechamento Financeiro", 900, 650)
        Else
            ' Without an upload, each click toggles the upload panel. BringToFront keeps it above
            ' the controls it overlaps.
            If GrpUpload.Visible Then
                GrpUpload.Visible = False
            Else
                GrpUpload.Visible = True
            End If
            GrpUpload.BringToFront()
        End If
    End Sub
End Class
