Imports Npgsql

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one-off data maintenance routines picked by a typed code. Each branch asks for
    ''' confirmation, connects through _PG, walks the rows of a query and writes corrections or
    ''' exports between begin and commit. Most export branches treat an ip value of '0' as a "done"
    ''' flag, so a rerun only picks up rows that were not finished. A code that matches no branch
    ''' only shows "Rotina não localizada".
    ''' </summary>
    Private Sub AjustesEspeciaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjustesEspeciaisToolStripMenuItem.Click
        'rotina especial, executa uma vez no script de acerto

        If Not _u.vbUsuarioSuporte Then
            MsgBox("Você não tem acesso a este formulário.")
            Exit Sub
        End If

        ' In each branch rs drives the outer loop and rsa holds a lookup for the current row. Both
        ' are reassigned per branch, and drGeneric is a shared reader declared outside this file.
        Dim rs, rsa As Npgsql.NpgsqlDataReader


        ' totalIdentificados is only used by the proventos routine, where it counts inserted rows.
        ' totalRegistros counts rows read and feeds the final message of the export and proventos
        ' routines.
        Dim totalIdentificados As Integer
        Dim idAtendimentoAutorizacao As Long
        Dim idInserido As Integer
        ' Shared by the branches that fetch stored files by name: caminhoimg holds the address
        ' built from the file name, and imagecapturada holds the downloaded picture.
        Dim imagecapturada As Image = Nothing
        Dim caminhoimg As String = ""

        ' InputBox returns an empty string both for a blank entry and for Cancel, so the check
        ' below covers both cases.
        Dim cmd As String = InputBox("Informe o código da Rotina que deseja executar:", "")

        If cmd = "" Then
            MsgBox("Código não pode ser nulo.")
            Exit Sub
        End If

        totalIdentificados = 0
        Dim totalRegistros As Integer = 0
        idAtendimentoAutorizacao = 0

        ' Codes are compared as whole strings. The only exception is the proventos branch, which
        ' matches a prefix and reads extra text after it.
        If cmd = "r08062021" Then

            If MsgBox("Rotina de atualização de Movimento de Fisioterapias, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            ' End terminates the whole application, not just this routine, when the connection
            ' fails. Every branch below repeats this pattern.
            If Not _PG.Conectar(True) Then End

            ' Selects the sessions of one fixed prestador id whose record changed on or after one
            ' cutoff while the session itself was performed on or before an earlier one.
            rs = _PG.DrQuery("select * from fisioterapia_sessoes where id_medicos=453 and dt_alteracao>='2021-06-01' and dt_realizada <= '2021-05-31'", True)

            If rs.HasRows Then

                ' Every atendimento and service inserted for these sessions runs inside this
                ' single transaction, which is committed after the loop.
                _PG.Execute("begin", True)

                While rs.Read

                    ' Reset for each session, so a requisitante without an open authorization gets
                    ' 0 instead of the previous session's authorization id.
                    idAtendimentoAutorizacao = 0
                    ' Only authorizations that still have sessions left (realizadas < autorizadas)
                    ' qualify. Only the first row returned is used, and with no ORDER BY the
                    ' database decides which one comes first.
                    drGeneric = _PG.DrQuery("SELECT id_atendimento_autorizacao, codigo_procedimento, sessoes_autorizadas,sessoes_realizadas,matricula FROM atendimento_autorizacao WHERE sessoes_realizadas < sessoes_autorizadas and id_pessoa=" & rs("id_requisitante"), True)
                    If drGeneric.HasRows Then
                        drGeneric.Read()
                        idAtendimentoAutorizacao = drGeneric("id_atendimento_autorizacao")
                    End If

                    ' A DBNull time becomes an empty string. That empty string decides the
                    ' solsalia value written below.
                    Dim hr_realizada As String
                    If Not IsDBNull(rs("hr_realizada")) Then
                        hr_realizada = Trim(rs("hr_realizada"))
                    Else
                        hr_realizada = ""
                    End If

                    ' The same fixed prestador id as the query filter is written as id_medico.
                    ' solsalia depends on the time: a session with hr_realizada "14:30" gets 1,
                    ' and one whose time was DBNull gets 2. dt_realizada is formatted yyyy/MM/dd
                    ' for the SQL literal.
                    _PG.Execute("INSERT INTO atendimento (id_pessoa, id_medico, id_juridica, tipo_servico, situacao, valor, data_pagamento, excedente, solsalia, login, ip, dt_alteracao, hr_alteracao, autorizacao, matricula) " &
                                " VALUES ( " & rs("id_requisitante") & ", 453, 0, 'CF','A',21.22, null, 'N', '" & IIf(hr_realizada = "", 2, 1) & "','" & rs("login") & "', '" & rs("ip") & "', '" & Format(rs("dt_realizada"), "yyyy/MM/dd") & "','" & hr_realizada & "'," & idAtendimentoAutorizacao & "," & rs("matricula") & ") RETURNING id_atendimento", True)
                    ' PostgreSQL lastval() returns the value most recently produced by a sequence
                    ' in this session. It is read right after the insert and used as the new
                    ' id_atendimento.
                    rsa = _PG.DrQuery("select lastval()", True)
                    If rsa.HasRows Then
                        rsa.Read()
                        idInserido = rsa(0)
                        ' Each new atendimento gets exactly one service row with fixed values. The
                        ' contributor's share of 10.61 is half of the 21.22 total.
                        _PG.Execute("INSERT INTO atendimento_servico (id_atendimento, id_servico, valor, valor_prestador, valor_contribuinte) values (" & idInserido & ",'16981', 21.22,21.22, 10.61)", True)
                    End If
                End While

                _PG.Execute("commit", True)
                ' Only this branch disconnects at the end; the other branches leave _PG connected.
                _PG.Desconectar()
                MsgBox("Ajuste Encerrado com sucesso.")

            Else
                MsgBox("Nenhum dado foi localizado.")
            End If
            'Fim r08062021

        ElseIf cmd = "atualizasessoesrealizadas" Then

            If MsgBox("Rotina de atualização de Sessões Realizadas, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            ' Counts CF atendimentos per authorization id. For example, three atendimentos
            ' carrying autorizacao 57 set sessoes_realizadas of authorization 57 to 3.
            ' Atendimentos still carrying 0 form their own group, whose update targets id 0.
            rs = _PG.DrQuery("select count(*), autorizacao from atendimento where tipo_servico='CF' and dt_alteracao>='2021-06-01' group by autorizacao", True)

            If rs.HasRows Then

                _PG.Execute("begin", True)

                While rs.Read

                    ' rs(0) is the count and rs(1) the authorization id, in the order of the
                    ' select list above.
                    _PG.Execute("update atendimento_autorizacao set sessoes_realizadas=" & rs(0) & " where id_atendimento_autorizacao=" & rs(1), True)

                End While

                _PG.Execute("commit", True)

            Else
                MsgBox("Nenhum dado foi localizado.")
            End If
            'Fim atualizasessoesrealizadas

        ElseIf cmd = "atualizaautorizacoes" Then

            If MsgBox("Rotina de atualização de Autorizacoes, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            ' The join is by person, not by authorization. A person with several authorizations
            ' yields several rows for the same atendimento, and whichever row is read last decides
            ' the value written.
            rs = _PG.DrQuery("Select aa.id_atendimento_autorizacao, a.id_atendimento from atendimento a inner join atendimento_autorizacao aa Using( id_pessoa ) where tipo_servico='CF' and autorizacao=0 and a.dt_alteracao>='2021-05-01'", True)

            If rs.HasRows Then

                _PG.Execute("begin", True)

                While rs.Read
                    _PG.Execute("update atendimento set autorizacao=" & rs(0) & " where id_atendimento=" & rs(1), True)
                End While

                _PG.Execute("commit", True)

            Else
                MsgBox("Nenhum dado foi localizado.")
            End If
            'Fim atualizaautorizacoes

        ElseIf cmd = "atualizaconsultasantigas" Then

            If MsgBox("Rotina de atualização de Consultas Antigas, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            ' The transaction is opened before the query, and the commit at the end of the branch
            ' runs whether or not any row was found.
            _PG.Execute("begin", True)
            ' Finds solsalia 10 atendimentos that have more than one service row and whose header
            ' valor differs from the sum of their services. For example, valor 50 with two
            ' services of 50 each gives a sum of 100 ≠ 50, so the atendimento is selected.
            rs = _PG.DrQuery("select id_atendimento, valor from atendimento where solsalia=10 
                            and id_atendimento in (select id_atendimento from atendimento_servico ats inner join atendimento a using (id_atendimento) where solsalia=10 group by id_atendimento having count(*)>1)                       
                            and valor <> (select sum(ats1.valor) from atendimento_servico ats1 inner join atendimento a using (id_atendimento) where solsalia=10 and ats1.id_atendimento=atendimento.id_atendimento) 
                        ", True)
            If rs.HasRows Then
                While rs.Read
                    ' With no ORDER BY, one arbitrary service row is deleted per atendimento per
                    ' run. In the example above that leaves a single 50, matching the header.
                    ' Rerunning keeps deleting while the sums still differ and more than one
                    ' service remains.
                    drGeneric = _PG.DrQuery("SELECT id_atendimento_servico FROM atendimento_servico WHERE id_atendimento=" & rs("id_atendimento"), True)
                    If drGeneric.HasRows Then
                        drGeneric.Read()
                        _PG.Execute("delete from atendimento_servico where id_atendimento_servico=" & drGeneric(0), True)
                    End If
                End While
            Else
                MsgBox("Nenhum dado foi localizado.")
            End If
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso.")

        ElseIf cmd = "convertedocumentopessoa" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de imagens de contribuinte para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            ' A transaction is opened for the whole export. Each successful record is then marked
            ' done with its own begin/commit pair inside the loop.
            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokdocPessoa As Integer
            idokdocPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            ' Only ids are selected here. The full row with its bytea columns is reloaded into rsa
            ' one record at a time.
            rs = _PG.DrQuery("select id_pessoa_documentos from pessoa_documentos where ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    ' Counts every record read, whether or not its export succeeded, so the final
                    ' message does not report successes only.
                    totalRegistros = totalRegistros + 1

                    rsa = _PG.DrQuery("select * from pessoa_documentos where id_pessoa_documentos=" & rs("id_pessoa_documentos"), True)
                    rsa.Read()

                    ' fazer pra cada documento RG/CPF/CERTIDÃO NASC
                    If Not IsDBNull(rsa.Item("img_rg")) Then
                        ' The length test is nested under the DBNull test, so it never runs on a
                        ' null column. An empty bytea is skipped the same way as a null one.
                        If rsa.Item("img_rg").Length > 0 Then

                            docPessoa = rsa.Item("img_rg")
                            ' The arguments are a type code, the owner id_pessoa, the image bytes,
                            ' the source row's own login, ip, date and time, the status "A" and
                            ' the source record id. The five columns below repeat this with codes
                            ' 22 to 26. A failed insert sets the flag, but the remaining images of
                            ' the record are still attempted.
                            If Not _PG.InsereArquivoBinario(0, "21", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    If Not IsDBNull(rsa.Item("img_cpf")) Then
                        If rsa.Item("img_cpf").Length > 0 Then

                            docPessoa = rsa.Item("img_cpf")
                            If Not _PG.InsereArquivoBinario(0, "22", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    If Not IsDBNull(rsa.Item("img_certidao")) Then
                        If rsa.Item("img_certidao").Length > 0 Then

                            docPessoa = rsa.Item("img_certidao")
                            If Not _PG.InsereArquivoBinario(0, "23", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    If Not IsDBNull(rsa.Item("img_endereco")) Then
                        If rsa.Item("img_endereco").Length > 0 Then

                            docPessoa = rsa.Item("img_endereco")
                            If Not _PG.InsereArquivoBinario(0, "24", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    If Not IsDBNull(rsa.Item("img_contracheque")) Then
                        If rsa.Item("img_contracheque").Length > 0 Then

                            docPessoa = rsa.Item("img_contracheque")
                            If Not _PG.InsereArquivoBinario(0, "25", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    If Not IsDBNull(rsa.Item("img_estadocivil")) Then
                        If rsa.Item("img_estadocivil").Length > 0 Then

                            docPessoa = rsa.Item("img_estadocivil")
                            If Not _PG.InsereArquivoBinario(0, "26", rsa.Item("id_pessoa"), "", 0, docPessoa,
                                                        rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), "A", rsa.Item("id_pessoa_documentos")) Then idokdocPessoa = 1

                        End If
                    End If

                    ' Setting ip to '0' marks the whole record as exported, so later runs leave it
                    ' out of the query. A record with any failed image keeps its ip and is retried
                    ' next time.
                    If idokdocPessoa = 0 Then
                        If Not _PG.Conectar(True) Then End
                        _PG.Execute("begin", True)
                        _PG.Execute("update pessoa_documentos set ip='0' where id_pessoa_documentos=" & rsa.Item("id_pessoa_documentos"), True)
                        _PG.Execute("commit", True)
                    Else
                        ' Answering No leaves the routine at once. Answering Yes resets the flag,
                        ' so the next record does not inherit this record's failure.
                        If MsgBox("erro na exportação da imagem, id." & rs("id_pessoa_documentos") & ". Deseja prosseguir atualização ?", vbYesNo) = vbNo Then Exit Sub
                        idokdocPessoa = 0
                    End If

                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If
            Me.Cursor = Cursors.Default
            ' This commit closes the transaction opened at the start of the branch.
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim convertedocumentopessoa

        ElseIf cmd = "convertefotopessoa" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de fotos de contribuinte para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokfotoPessoa As Integer
            idokfotoPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            ' The image column holds a file name rather than bytes. Rows with an empty name or
            ' already marked with ip '0' are excluded by the query.
            rs = _PG.DrQuery("select id_pessoa, image from pessoas where image <>'' and ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    totalRegistros = totalRegistros + 1

                    ' fazer pra cada pessoa
                    If Not IsDBNull(rs("image")) Then

                        ' The placeholder name counts as a failure. The flag stays set, the person
                        ' keeps its ip, and an alert is logged below instead of an upload.
                        If Trim(rs("image")) = "fotobranca.jpg" Then
                            idokfotoPessoa = 1
                        End If

                        If rs("image") <> "" And Trim(rs("image")) <> "fotobranca.jpg" Then

                            ' The address is a fixed folder plus the stored file name, and
                            ' CapturarImagem fetches it.
                            caminhoimg = "https://arquivos.example/fotos/" & rs("image")

                            imagecapturada = CapturarImagem(caminhoimg)

                            ' ImageConverter.ConvertTo encodes the Image into a byte array. When
                            ' CapturarImagem returns Nothing, Nothing is passed on to
                            ' InsereArquivoBinario.
                            docPessoa = If(imagecapturada Is Nothing, Nothing, (New ImageConverter).ConvertTo(imagecapturada, GetType(Byte())))

                            ' The audit fields are fixed values and the current date and time,
                            ' because this query does not select the person's own audit columns.
                            ' id_pessoa serves as both the owner and the source id.
                            If Not _PG.InsereArquivoBinario(0, "33", rs.Item("id_pessoa"), "", 0, docPessoa,
                                                        "administrador", "192.168.0.0", Now.Date, TimeOfDay.ToString(), "A", rs.Item("id_pessoa")) Then idokfotoPessoa = 1

                        End If

                    End If

                    ' Only a person whose photo was inserted gets ip '0'. A failed person stays
                    ' selectable for the next run.
                    If idokfotoPessoa = 0 Then
                        If Not _PG.Conectar(True) Then End
                        _PG.Execute("begin", True)
                        _PG.Execute("update pessoas set ip='0' where id_pessoa=" & rs.Item("id_pessoa"), True)
                        _PG.Execute("commit", True)
                    Else
                        ' Failures are logged through _s.Ocorrencias rather than prompted, so this
                        ' loop runs unattended. The placeholder case logs the file name, and any
                        ' other case logs _PG.UltimoErro with the person id.
                        If Trim(rs("image")) = "fotobranca.jpg" Then
                            _s.Ocorrencias("alerta", "AjustesEspeciais", Application.ProductName, "Log_convertefotopessoa", "fotobranca.jpg-" & rs("id_pessoa"), False, True, False, False, 0, "")
                        Else
                            _s.Ocorrencias("alerta", "AjustesEspeciais", Application.ProductName, "Log_convertefotopessoa", _PG.UltimoErro & "-" & rs("id_pessoa"), False, True, False, False, 0, "")
                        End If
                        ' Reset so that the next person starts as successful.
                        idokfotoPessoa = 0
                    End If

                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If
            Me.Cursor = Cursors.Default
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim convertefotopessoa


        ElseIf cmd = "convertedocumentoprestador" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de imagens de prestadores para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokdocPessoa As Integer
            idokdocPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            ' One row per documents entry, joined with prestador to get tipo_pessoa, which decides
            ' the type codes of two of the columns.
            rs = _PG.DrQuery("select id_prestador, tipo_pessoa from prestador_documentos inner join prestador using (id_prestador) where prestador_documentos.ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    totalRegistros = totalRegistros + 1

                    ' Loads the sixteen image columns and the audit fields for this prestador.
                    ' rsa.Read takes the first documents row returned for that id.
                    rsa = _PG.DrQuery("select img_rg_contratosocial , img_cpf_cnpj , img_crm , img_titulo , img_regularidade_municipal , img_regularidade_estadual,img_regularidade_federal , img_alvara_localizacao , img_alvara_sanitario , img_regularidade_tjt ,img_regularidade_conta_bancaria ,img_regularidade_fgts , img_regularidade_cnes , img_termo , img_aditamento , img_oficio,login,ip, dt_alteracao, hr_alteracao, id_prestador From prestador_documentos Where id_prestador = " & rs("id_prestador"), True)
                    rsa.Read()

                    ' The same two columns are filed under different type codes depending on the
                    ' person type. 'F' uses 6 and 8, and any other tipo_pessoa uses 7 and 9.
                    If rs("tipo_pessoa") = "F" Then ' se pessoa fisica
                        If Not IsDBNull(rsa.Item("img_rg_contratosocial")) Then
                            ValidaInsereImagem(rsa.Item("img_rg_contratosocial"), 6, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                        End If

                        If Not IsDBNull(rsa.Item("img_cpf_cnpj")) Then
                            ValidaInsereImagem(rsa.Item("img_cpf_cnpj"), 8, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                        End If
                    Else ' se pessoa juridica
                        If Not IsDBNull(rsa.Item("img_rg_contratosocial")) Then
                            ValidaInsereImagem(rsa.Item("img_rg_contratosocial"), 7, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                        End If
                        If Not IsDBNull(rsa.Item("img_cpf_cnpj")) Then
                            ValidaInsereImagem(rsa.Item("img_cpf_cnpj"), 9, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                        End If
                    End If
                    ' Each remaining column maps to one fixed type code whatever the person type,
                    ' and null columns are skipped. ValidaInsereImagem receives the bytes, the
                    ' code, the row's audit fields and the prestador id.
                    If Not IsDBNull(rsa.Item("img_crm")) Then
                        ValidaInsereImagem(rsa.Item("img_crm"), 10, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_titulo")) Then
                        ValidaInsereImagem(rsa.Item("img_titulo"), 11, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_municipal")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_municipal"), 12, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_estadual")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_estadual"), 13, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_federal")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_federal"), 14, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_alvara_localizacao")) Then
                        ValidaInsereImagem(rsa.Item("img_alvara_localizacao"), 15, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_alvara_sanitario")) Then
                        ValidaInsereImagem(rsa.Item("img_alvara_sanitario"), 16, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_tjt")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_tjt"), 17, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_conta_bancaria")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_conta_bancaria"), 18, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_fgts")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_fgts"), 19, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_regularidade_cnes")) Then
                        ValidaInsereImagem(rsa.Item("img_regularidade_cnes"), 20, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_termo")) Then
                        ValidaInsereImagem(rsa.Item("img_termo"), 36, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_aditamento")) Then
                        ValidaInsereImagem(rsa.Item("img_aditamento"), 37, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If
                    If Not IsDBNull(rsa.Item("img_oficio")) Then
                        ValidaInsereImagem(rsa.Item("img_oficio"), 38, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rsa.Item("id_prestador"))
                    End If

                    ' Setting ip to '0' on every documents row of this prestador marks them
                    ' exported, so later runs leave them out of the query.
                    If idokdocPessoa = 0 Then
                        If Not _PG.Conectar(True) Then End
                        _PG.Execute("begin", True)
                        _PG.Execute("update prestador_documentos Set ip='0' where id_prestador=" & rsa.Item("id_prestador"), True)
                        _PG.Execute("commit", True)
                    Else
                        If MsgBox("erro na exportação da imagem, id." & rs("id_prestador") & ". Deseja prosseguir atualização ?", vbYesNo) = vbNo Then Exit Sub
                    End If

                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If
            Me.Cursor = Cursors.Default
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim convertedocumentoprestador

        ElseIf cmd = "converteOPME" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de imagens Hospitalares e OPME para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokdocPessoa As Integer
            idokdocPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            ' A hospitalar row is selected when at least one of its five image columns is filled
            ' and it has not been marked with ip '0'.
            rs = _PG.DrQuery("select id_hospitalar from hospitalar 
                                        where (opme_img_f1 IS NOT NULL OR opme_img_f2 IS NOT NULL OR opme_img_f3 IS NOT NULL OR 
                                              opme_img_pagamento IS NOT NULL OR img_prescricao IS NOT NULL) and ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    totalRegistros = totalRegistros + 1

                    rsa = _PG.DrQuery("select opme_img_f1, opme_img_f2, opme_img_f3, opme_img_pagamento, img_prescricao,login, ip, dt_alteracao, hr_alteracao from hospitalar Where id_hospitalar=" & rs("id_hospitalar"), True)
                    rsa.Read()

                    If Not IsDBNull(rsa.Item("opme_img_f1")) Then
                        ' The five columns are filed under codes 27 to 31 in the order shown. The
                        ' owner id comes from rs, because rsa does not select id_hospitalar.
                        ValidaInsereImagem(rsa.Item("opme_img_f1"), 27, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rs.Item("id_hospitalar"))
                    End If

                    If Not IsDBNull(rsa.Item("opme_img_f2")) Then
                        ValidaInsereImagem(rsa.Item("opme_img_f2"), 28, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rs.Item("id_hospitalar"))
                    End If

                    If Not IsDBNull(rsa.Item("opme_img_f3")) Then
                        ValidaInsereImagem(rsa.Item("opme_img_f3"), 29, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rs.Item("id_hospitalar"))
                    End If

                    If Not IsDBNull(rsa.Item("opme_img_pagamento")) Then
                        ValidaInsereImagem(rsa.Item("opme_img_pagamento"), 30, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rs.Item("id_hospitalar"))
                    End If

                    If Not IsDBNull(rsa.Item("img_prescricao")) Then
                        ValidaInsereImagem(rsa.Item("img_prescricao"), 31, rsa.Item("login"), rsa.Item("ip"), rsa.Item("dt_alteracao"), rsa.Item("hr_alteracao"), rs.Item("id_hospitalar"))
                    End If

                    If idokdocPessoa = 0 Then
                        If Not _PG.Conectar(True) Then End
                        _PG.Execute("begin", True)
                        ' Marks the hospitalar row as exported so the query above no longer
                        ' returns it.
                        _PG.Execute("update hospitalar Set ip='0' where id_hospitalar=" & rs.Item("id_hospitalar"), True)
                        _PG.Execute("commit", True)
                    Else
                        If MsgBox("erro na exportação da imagem, id." & rs("id_hospitalar") & ". Deseja prosseguir atualização ?", vbYesNo) = vbNo Then Exit Sub
                    End If

                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If

            Me.Cursor = Cursors.Default
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim converteOPME

        ElseIf cmd = "converteFisioterapia" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de uploads de Fisioterapias para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokdocPessoa As Integer
            idokdocPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            caminhoimg = ""

            ' Both columns hold file names. A row qualifies when either one is non-empty.
            rs = _PG.DrQuery("select id_atendimento_autorizacao, autorizacao_medica,nome_arquivo_pericia from atendimento_autorizacao 
                                        where (autorizacao_medica <>'' or nome_arquivo_pericia<>'') and ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    totalRegistros = totalRegistros + 1

                    If Not IsDBNull(rs("autorizacao_medica")) Then

                        'Status 39 autorizacaomedica_fisioterapia 
                        If rs("autorizacao_medica") <> "" And Trim(rs("autorizacao_medica")) <> "fotobranca.jpg" Then

                            ' The address is the documents folder plus the stored name. Per the
                            ' comment above, a medical authorization is filed under code 39, and
                            ' the expertise report below under code 40.
                            caminhoimg = "https://arquivos.example/docs/" & rs("autorizacao_medica")

                            imagecapturada = CapturarImagem(caminhoimg)

                            docPessoa = If(imagecapturada Is Nothing, Nothing, (New ImageConverter).ConvertTo(imagecapturada, GetType(Byte())))

                            ' The authorization id serves as both the owner and the source id, and
                            ' the audit fields are fixed values as in the photo routine.
                            If Not _PG.InsereArquivoBinario(0, "39", rs.Item("id_atendimento_autorizacao"), "", 0, docPessoa,
                                                        "administrador", "192.168.0.0", Now.Date, TimeOfDay.ToString(), "A", rs.Item("id_atendimento_autorizacao")) Then idokdocPessoa = 1

                        End If

                    End If

                    If Not IsDBNull(rs("nome_arquivo_pericia")) Then

                        'Status 40 laudopericia_fisioterapia
                        If rs("nome_arquivo_pericia") <> "" And Trim(rs("nome_arquivo_pericia")) <> "fotobranca.jpg" Then

                            caminhoimg = "https://arquivos.example/docs/" & rs("nome_arquivo_pericia")

                            imagecapturada = CapturarImagem(caminhoimg)

                            docPessoa = If(imagecapturada Is Nothing, Nothing, (New ImageConverter).ConvertTo(imagecapturada, GetType(Byte())))

                            If Not _PG.InsereArquivoBinario(0, "40", rs.Item("id_atendimento_autorizacao"), "", 0, docPessoa,
                                                        "administrador", "192.168.0.0", Now.Date, TimeOfDay.ToString(), "A", rs.Item("id_atendimento_autorizacao")) Then idokdocPessoa = 1

                        End If

                    End If

                    ' Both files share one flag. If either fails, the authorization keeps its ip
                    ' and both files are attempted again on the next run.
                    If idokdocPessoa = 0 Then
                        If Not _PG.Conectar(True) Then End
                        _PG.Execute("begin", True)
                        _PG.Execute("update atendimento_autorizacao set ip='0' where id_atendimento_autorizacao=" & rs.Item("id_atendimento_autorizacao"), True)
                        _PG.Execute("commit", True)
                    Else
                        ' Logs the last _PG error with the authorization id instead of asking,
                        ' then resets the flag for the next row.
                        _s.Ocorrencias("alerta", "AjustesEspeciais", Application.ProductName, "Log_converteFisioterapia", _PG.UltimoErro & "-" & rs("id_atendimento_autorizacao"), False, True, False, False, 0, "")
                        idokdocPessoa = 0
                    End If

                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If

            Me.Cursor = Cursors.Default
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim converteFisioterapia

        ElseIf cmd = "converteLeitoraBiometrica" Then 'rotina para transformar as imagens de bytea em arquivo fisico na pasta GED, e inserir nome do arquivo no IP

            If MsgBox("Rotina de Exportação de imagens das Leitoras Bométricas para novo padrão GED, prosseguir ?", vbYesNo) = vbNo Then Exit Sub
            If Not _PG.Conectar(True) Then End

            _PG.Execute("begin", True)

            Dim docPessoa As Byte() = Nothing
            Dim idokdocPessoa As Integer
            idokdocPessoa = 0

            Me.Cursor = Cursors.WaitCursor

            rs = _PG.DrQuery("select imagem_leitor, id_prestador from prestador where imagem_leitor IS NOT NULL and ip<>'0' ", True)

            If rs.HasRows Then

                While rs.Read

                    totalRegistros = totalRegistros + 1

                    ' Reloads the prestador's audit columns, but the file name and id below are
                    ' read from rs.
                    rsa = _PG.DrQuery("select imagem_leitor, login, ip, dt_alteracao, hr_alteracao from prestador Where id_prestador=" & rs("id_prestador"), True)
                    rsa.Read()

                    ' The query already excludes null names, so this test always passes here.
                    If Not IsDBNull(rs("imagem_leitor")) Then

                        'Status 35 imagem_leitor_prestador
                        If rs("imagem_leitor") <> "" And Trim(rs("imagem_leitor")) <> "fotobranca.jpg" Then

                            caminhoimg = "https://arquivos.example/fotos_leitor/" & rs("imagem_leitor")

                            imagecapturada = CapturarImagem(caminhoimg)

                            docPessoa = If(imagecapturada Is Nothing, Nothing, (New ImageConverter).ConvertTo(imagecapturada, GetType(Byte())))

                            ' The reader image is filed under code 35, with the prestador id as
                            ' both the owner and the source.
                            If Not _PG.InsereArquivoBinario(0, "35", rs.Item("id_prestador"), "", 0, docPessoa,
                                                        "administrador", "192.168.0.0", Now.Date, TimeOfDay.ToString(), "A", rs.Item("id_prestador")) Then idokdocPessoa = 1

                        End If
                        ' The marking sits outside the name check. An empty name or the
                        ' placeholder skips the upload with the flag still 0, so the row is marked
                        ' done without a file, unlike in the photo routine.
                        If idokdocPessoa = 0 Then
                            If Not _PG.Conectar(True) Then End
                            _PG.Execute("begin", True)
                            _PG.Execute("update prestador Set ip='0' where id_prestador=" & rs.Item("id_prestador"), True)
                            _PG.Execute("commit", True)
                        Else
                            ' Answering No ends the routine. Answering Yes resets the flag and
                            ' leaves this prestador pending for a later run.
                            If MsgBox("erro na exportação da imagem, id." & rs("id_prestador") & ". Deseja prosseguir atualização ?", vbYesNo) = vbNo Then Exit Sub
                            idokdocPessoa = 0
                        End If
                    End If


                End While
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Nenhum dado foi localizado.")
            End If

            Me.Cursor = Cursors.Default
            _PG.Execute("commit", True)
            MsgBox("Rotina finalizada com sucesso. " & totalRegistros & " registros atualizados.")
            'fim converteLeitoraBiometrica

        ElseIf cmd.Length >= 17 AndAlso cmd.Substring(0, 17) = "atualizaproventos" Then

            'rotina da  nova importação de proventos...
            'lançar uma coluna do mes e ano sempre antes de iniciar o processamento

            If MsgBox("Rotina de Atualização de Proventos, prosseguir ?", vbYesNo) = vbNo Then Exit Sub

            ' mm/aaaa is expected: the month is read from positions 0–1 and the year from
            ' positions 3–6. The character at position 2 is never examined.
            Dim ano_mes = InputBox("Informe mes e ano (mm/aaaa) paraatualização ?", "")
            If ano_mes = "" Then
                MsgBox("Período não pode ser nulo!")
                Exit Sub
            End If

            ' Only the length is checked here. A single-digit month such as "3/aaaa" has 6
            ' characters and is rejected.
            If ano_mes.Length <> 7 Then
                MsgBox("Informe o Período no padrão mm/aaaa!")
                Exit Sub
            End If

            ' The Substring results are converted implicitly to Integer, so non-digit text raises
            ' a conversion exception instead of showing a message.
            Dim mes_atualizacao As Integer = ano_mes.Substring(0, 2)
            Dim ano_atualizacao As Integer = ano_mes.Substring(3, 4)
            If mes_atualizacao < 1 Or mes_atualizacao > 12 Then
                MsgBox("O mês informado é inválido, informe um mês entre 1 e 12 !")
                Exit Sub
            End If

            ' Years below a fixed minimum are rejected here. Later years up to the current one are
            ' checked below.
            If ano_atualizacao < 2024 Then
                MsgBox("O ano informado é inválido, informe um ano maior que 2024 !")
                Exit Sub
            End If

            If ano_atualizacao > DateTime.Today.Year Then
                MsgBox("O ano informado é inválido, informe um ano igual ou menor que o atual (" & Date.Today.Year & ")!")
                Exit Sub
            End If

            Dim desdeOInicio As Boolean = False
            ' Only this exact code enables the delete below. Plain "atualizaproventos" only adds
            ' matriculas that are missing for the period.
            If cmd = "atualizaproventosdesdeinicio" Then
                desdeOInicio = True
            End If

            Dim strWhere As String = ""
            ' 26 is the length of "atualizaproventosmatricula". For example,
            ' "atualizaproventosmatricula12345" yields " and matricula='12345'". This limits both
            ' the delete and the person query to that one matricula.
            If cmd.StartsWith("atualizaproventosmatricula") Then
                strWhere = " and matricula='" & cmd.Substring(26) & "'"
            End If


            If Not _PG.Conectar(True) Then End
            ' A second connection to the proventos server, which holds the contracheques table. If
            ' it fails, only a message is shown and nothing is written.
            Dim _PGTransp As New ClsBancoNPG(StrConection_NPG_Transp, "", "")
            If Not _PGTransp.Conectar(True) Then
                MsgBox("Erro ao conectar no servidor de Proventos")
            Else

                _PG.Execute("begin", True)
                ' A matricula '9' row for the period is the completion marker written at the end
                ' of a full run. If it exists, the whole routine is skipped.
                rs = _PG.DrQuery("select count(*) from pessoas_proventos p where ano=" & ano_atualizacao & " and mes=" & mes_atualizacao & " and matricula='9' and tipo='T'", True)
                rs.Read()
                If rs(0) = 0 Then

                    'rotina nova
                    rs = _PG.DrQuery("select count(*) from pessoas_proventos where ano=" & ano_atualizacao & " and mes=" & mes_atualizacao & " and matricula='0' and tipo='T'", True)
                    rs.Read()
                    If rs(0) = 0 Then
                        ' hr_alteracao takes characters 12 to 16 of the timestamp text.
                        ' 'YYYY-MM-DD HH:MM:SS…' gives 'HH:MM'.
                        _PG.Execute("insert into pessoas_proventos (matricula, ano, mes, id_contrato_rh, id_simulacao, tipo, valor, login, ip, dt_alteracao, hr_alteracao)
                                    values ('0', " & ano_atualizacao & "," & mes_atualizacao & ",0,0,'T',0, '" & _u.Login & "', '" & _w.IP & "', current_date, substring(cast(current_timestamp as text) from 12 for 5))", True)
                    End If
                    If desdeOInicio Then
                        ' With this code strWhere is empty, so every row of the month and year is
                        ' removed before reloading.
                        _PG.Execute("delete from pessoas_proventos p where ano=" & ano_atualizacao & " and mes=" & mes_atualizacao & strWhere, True)
                    End If
                    rs = _PG.DrQuery("select * from pessoas_proventos where ano=" & ano_atualizacao & " and mes=" & mes_atualizacao & " and matricula<>'0' ", True)
                    rs.Read()
                    ' Selects active persons of id_tipo_usuario 2 that have no row yet for the
                    ' period. Persons already loaded are skipped, so an interrupted run picks up
                    ' where it stopped.
                    rsa = _PG.DrQuery("SELECT matricula, dt_alteracao FROM pessoas p where situacao='A' and id_tipo_usuario=2 " & strWhere & " 
                            and matricula not in (select matricula from pessoas_proventos where ano=" & ano_atualizacao & " and mes=" & mes_atualizacao & ")", True)

                    While rsa.Read()
                        totalRegistros = totalRegistros + 1
                        ' Trimmed before use, both as the Matr_Externa key on the proventos server
                        ' and in the insert.
                        Dim matricula_gerado = Trim(rsa("matricula"))
                        ' Sums vl_pgto per contract and simulation for this matricula and period.
                        ' It keeps payment type 1, drops two fixed rubricas, and drops simulations
                        ' whose description contains '13' (POSITION returns 0 when the text is
                        ' absent).
                        rs = _PGTransp.DrQuery("SELECT id_contrato_rh, id_simulacao, sum(vl_pgto) FROM portaldoservidor.contracheques
      			 		WHERE Matr_Externa='" & matricula_gerado & "' and ano_ref=" & ano_atualizacao & " and mes_ref_item=" & mes_atualizacao & " 
      			   			  and tipo_pgto_item=1 and cod_rubrica<>238 and cod_rubrica<>839 and POSITION ('13' IN descr_simulacao)=0 
      			   		group by Matr_Externa, id_contrato_rh, id_simulacao", True)
                        While rs.Read()
                            ' Each provento row is wrapped in its own begin/commit pair.
                            _PG.Execute("begin", True)
                            ' CStr follows the current culture, so a comma decimal is turned into
                            ' a point for the SQL literal. For example, 1234,56 becomes 1234.56.
                            _PG.Execute("insert into pessoas_proventos (matricula, ano, mes, id_contrato_rh, id_simulacao, 					tipo, valor, login, ip, dt_alteracao, hr_alteracao)
                						values ('" & matricula_gerado & "'," & ano_atualizacao & "," & mes_atualizacao & "," & rs("id_contrato_rh") & "," & rs("id_simulacao") & ",'T'," & Replace(CStr(rs(2)), ",", ".") & ",
                						 '" & _u.Login & "', '" & _w.IP & "', current_date, substring(cast(current_timestamp as text) from 12 for 5))", True)
                            _PG.Execute("Commit", True)
                            totalIdentificados = totalIdentificados + 1
                        End While
                    End While

                    ' The completion marker is only written for runs over all matriculas. A
                    ' single-matricula run leaves the period open, so a full run can still follow.
                    If strWhere = "" Then
                        _PG.Execute("begin", True)
                        'Status 9 processamento TRANSP concluido com sucesso
                        _PG.Execute("insert into pessoas_proventos (matricula, ano, mes, id_contrato_rh, id_simulacao, tipo, valor, login, ip, dt_alteracao, hr_alteracao) 
                            values ('9', " & ano_atualizacao & ", " & mes_atualizacao & ",0,0,'T','0','" & _u.Login & "', '" & _w.IP & "', current_date, substring(cast(current_timestamp as text) from 12 for 5))", True)
                        _PG.Execute("commit", True)
                    End If

                Else
                    MsgBox("Atualização já foi concluída.")
                End If
                Me.Cursor = Cursors.Default
                ' Closes any transaction still open and disconnects from the proventos server,
                ' while _PG stays connected.
                _PG.Execute("commit", True)
                _PGTransp.Desconectar()
                ' Funcionários Lidos counts the persons read, and registros atualizados counts the
                ' provento rows inserted. One person can yield several rows or none.
                MsgBox("Rotina finalizada com sucesso. Funcionários Lidos:" & totalRegistros & " registros atualizados :" & totalIdentificados)
            End If
        Else
            MsgBox("Rotina não localizada.")
        End If

    End Sub

End Class
