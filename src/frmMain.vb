Imports System.Net.Mail
Imports Npgsql
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Win32
Imports System.Management
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reader shared across the form. The remote-authorization handler leaves the authorization row
    ''' in it while it checks and copies the row's fields.
    ''' </summary>
    Public drGeneric As NpgsqlDataReader
    ''' <summary>
    ''' Prompt text built by the remote-authorization handler when it enables saving. It gets a
    ''' doctor-selection prefix when the doctor combo lists more than one item.
    ''' </summary>
    Dim vsRetorno As String
    ''' <summary>
    ''' Patient used by the test-mail handler. It is taken from the attendance form, or is a new
    ''' ClsPessoa when that form reference is Nothing.
    ''' </summary>
    Dim _Pessoa As ClsPessoa

    ''' <summary>
    ''' Justification typed for RPJ records. It is copied to the attendance form only after it
    ''' passes the 10 to 100 character check.
    ''' </summary>
    Dim vsJustificativa As String

    ''' <summary>
    ''' MDI children of this form. ChamaBalcao closes the other two, ChamaAtendimento closes the
    ''' contributor form and ChamaCadastro closes the attendance form before showing its own.
    ''' </summary>
    Public frmAtendimento As FormAtendimento
    Public frmContribuinte As FormContribuinte
    Public frmBalcao As FormBalcao

    ''' <summary>
    ''' Flips the menu check and edits both connection strings. Turning pooling off appends
    ''' "pooling=false"; turning it on removes every occurrence with Replace. So after off, on, off,
    ''' each string carries the text once.
    ''' </summary>
    Private Sub PoolDeConexãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoolDeConexãoToolStripMenuItem.Click
        If PoolDeConexãoToolStripMenuItem.Checked = True Then
            PoolDeConexãoToolStripMenuItem.Checked = False
            PoolDeConexãoToolStripMenuItem.Text = "POOL de conexão DESATIVADO"
            StrConection_NPG_Solsalia = StrConection_NPG_Solsalia & "pooling=false"
            StrConection_NPG_SolsaliaInterno = StrConection_NPG_SolsaliaInterno & "pooling=false"
            oMedicoConveniado.PoolDeConexao = False
        Else
            PoolDeConexãoToolStripMenuItem.Checked = True
            PoolDeConexãoToolStripMenuItem.Text = "POOL de conexão ATIVO"
            StrConection_NPG_Solsalia = Replace(StrConection_NPG_Solsalia, "pooling=false", "")
            StrConection_NPG_SolsaliaInterno = Replace(StrConection_NPG_SolsaliaInterno, "pooling=false", "")
            oMedicoConveniado.PoolDeConexao = True
        End If
        ' Only the main string is handed to _PG.vsConexao; the internal string changes only in its
        ' global.
        _PG.vsConexao = StrConection_NPG_Solsalia

    End Sub


    ''' <summary>
    ''' Opens the provider document upload page through Process.Start, which hands the address to
    ''' the shell.
    ''' </summary>
    Private Sub PicAlerta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("http://portal.example/php/formUploadDocumentosPrestador.php")
    End Sub

    ''' <summary>
    ''' Each report item sets frmRelatoriosCredenciados.vsRelatorio to a report key before calling
    ''' Show on that form.
    ''' </summary>
    Private Sub ConsultasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultasToolStripMenuItem.Click
        frmRelatoriosCredenciados.vsRelatorio = "Atendimentos"
        frmRelatoriosCredenciados.Show()

    End Sub

    ''' <summary>
    ''' This item and the next one both pass "ResumoPacotes", so they open the same report.
    ''' </summary>
    Private Sub RegistroDePacotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroDePacotesToolStripMenuItem.Click
        frmRelatoriosCredenciados.vsRelatorio = "ResumoPacotes"
        frmRelatoriosCredenciados.Show()

    End Sub

    Private Sub ResumoDePacotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumoDePacotesToolStripMenuItem.Click
        frmRelatoriosCredenciados.vsRelatorio = "ResumoPacotes"
        frmRelatoriosCredenciados.Show()

    End Sub
    Private Sub EspelhoDeNFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspelhoDeNFToolStripMenuItem.Click

        frmRelatoriosCredenciados.vsRelatorio = "Faturamento"
        frmRelatoriosCredenciados.Show()

    End Sub
    Private Sub RelatórioDeExamesProcedimentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatórioDeExamesProcedimentosToolStripMenuItem.Click

        frmRelatoriosCredenciados.vsRelatorio = "Exames"
        frmRelatoriosCredenciados.Show()
    End Sub

    Private Sub AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AlterarOrdemDeClassificaçãoDeExamesProcedimentosToolStripMenuItem.Click
        ' The cadastro profile is refused. The attendance form is created first if it is missing
        ' or disposed, because ConfiguraConveniado is called on it after the toggle.
        If _u.vbUsuarioCadastro = True Then
            MsgBox("Seu perfil de usuário não permite acesso a essa funcionalidade.")
            Exit Sub
        End If

        If frmAtendimento Is Nothing OrElse frmAtendimento.IsDisposed Then ChamaAtendimento()
        ' The order flips between "A" and "C". Any value other than "A", including an empty one,
        ' becomes "A".
        If oMedicoConveniado.OrdemClassificacaoServicos = "A" Then
            oMedicoConveniado.OrdemClassificacaoServicos = "C"
        Else
            oMedicoConveniado.OrdemClassificacaoServicos = "A"
        End If

        frmAtendimento.ConfiguraConveniado()
    End Sub
    ''' <summary>
    ''' Looks up a remote authorization by number and, if it passes the checks, binds its enrollment
    ''' to the attendance form.
    ''' </summary>
    Private Sub AutorizaçãoRemotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutorizaçãoRemotaToolStripMenuItem.Click
        If _u.vbUsuarioCadastro = True Then
            MsgBox("Seu perfil de usuário não permite acesso a essa funcionalidade.")
            Exit Sub
        End If

        ' The id is reset before the lookup, so a rejected number leaves no earlier authorization
        ' attached.
        frmAtendimento.IdAutorizacaoRemota = 0
        Dim dataAutorizacao As Date
        Dim vnIdAutorizacao As Long
        Dim vsResposta As String = ""

        Dim dr As NpgsqlDataReader

        ' A patient must already be chosen on the attendance form; an Id of 0 means none is.
        If frmAtendimento._Pessoa.Id = 0 Then
            vsResposta = MsgBox("Selecione primeiro o paciente para o atendimento.")
            Exit Sub
        Else

            ' Val reads the leading number, so a blank entry, Cancel, or text not starting with a
            ' digit gives 0 and ends the handler. For example, "123abc" gives 123.
            vnIdAutorizacao = Val(InputBox("Informe o número da autorização : ", "Autorização Remota de Registro", ""))

            If vnIdAutorizacao = 0 Then Exit Sub

            ' If the connection fails, the handler ends without a message.
            If _PG.Conectar(True) = False Then Exit Sub

            ' Columns 0 to 3 are read by index (data, matricula, id_prestador, situacao); tipo and
            ' id_pessoa are read by name. The number comes from Val, so only digits reach the SQL
            ' text.
            drGeneric = _PG.DrQuery("select data, matricula, id_prestador, situacao, tipo, id_pessoa from atendimento_autorizacao where id_atendimento_autorizacao=" & vnIdAutorizacao, True)

            If drGeneric.HasRows = True Then
                'Trata o resultado
                drGeneric.Read()
                ' Formatting to a date string and assigning it back to a Date drops the time of
                ' day. The check refuses only dates strictly before today minus 5 days: with today
                ' as day 10, day 5 passes and day 4 is refused.
                dataAutorizacao = Format(drGeneric(0), "yyyy/MM/dd")
                frmAtendimento.TipoAutorizacaoRemota = drGeneric("tipo")
                If dataAutorizacao < Date.Today.Date.AddDays(-5) Then
                    MsgBox("A data da autorização informada não pode ser anterior a 5 dias da data da autorização. ")
                    _PG.Desconectar()
                    Return
                End If

                ' Each rejection disconnects before returning, because the shared Desconectar at
                ' the end is skipped on these paths.
                If drGeneric(2) <> oMedicoConveniado.Id Then
                    MsgBox("Esta autorização não foi solicitada para o médico selecionado. Verique com o Paciente o médico que ele selecionou na autorização.")
                    _PG.Desconectar()
                    Return
                End If

                If drGeneric(3) = "C" Then
                    MsgBox("Esta autorização está cancelada.")
                    _PG.Desconectar()
                    Return
                End If

                ' Only types "R" and "B" are accepted. Type "S" gets one of two messages depending
                ' on whether situacao is "A"; any other type is refused.
                If frmAtendimento.TipoAutorizacaoRemota <> "R" And frmAtendimento.TipoAutorizacaoRemota <> "B" Then
                    If frmAtendimento.TipoAutorizacaoRemota = "S" Then
                        If drGeneric("situacao") = "A" Then
                            vsResposta = "A autorização informada é do tipo SMS e já foi utilizada."
                        Else
                            vsResposta = "A autorização informada é do tipo SMS e não é permitida nesta local, utilize o ícone de SMS para esta autorização."
                        End If
                    Else
                        vsResposta = "Tipo de autorização não permitido."
                    End If
                Else

                    ' For "B" the enrollment is read from pessoas through id_pessoa; for "R" it is
                    ' the matricula stored on the authorization. If pessoas returns no row, the
                    ' combo text stays as it was.
                    If frmAtendimento.TipoAutorizacaoRemota = "B" Then
                        dr = _PG.DrQuery("select matricula from pessoas where id_pessoa=" & drGeneric("id_pessoa"), True)
                        If dr.HasRows = True Then
                            dr.Read()
                            frmAtendimento.CmbMatricula.Text = dr(0)
                        End If
                    Else
                        frmAtendimento.CmbMatricula.Text = drGeneric(1)
                    End If

                    ' The combo is locked so the enrollment cannot be changed once the
                    ' authorization supplies it.
                    frmAtendimento.CmbMatricula.Enabled = False
                    ' The id is stored and saving is enabled only when vnGlo_ModoAtual is above 0.
                    ' In mode 0 the success message still appears, but the id stays 0 and saving
                    ' stays as it was.
                    If vnGlo_ModoAtual > 0 Then
                        frmAtendimento.IdAutorizacaoRemota = vnIdAutorizacao
                        frmAtendimento.BtnGravar.Enabled = True
                        vsRetorno = "clique em GRAVAR Atendimento."
                        If frmAtendimento.cmbMedico.Items.Count > 1 Then vsRetorno = "Selecione o médico e " & vsRetorno

                    End If
                    If frmAtendimento.BtnGravar.Enabled = True Then frmAtendimento.BtnGravar.Focus()

                    vsResposta = "Autorização localizada com sucesso. Atendimento autorizado!" & vbCr & vbCr & "Informe os procedimentos se houverem e clique em salvar para finalizar o registro do atendimento."

                End If
            Else
                ' For an unknown number the id stays 0 and the user is told.
                frmAtendimento.IdAutorizacaoRemota = 0
                vsResposta = "Autorização não existe."
            End If
            ' Disconnecting before the message box means the connection is not held while the
            ' dialog waits.
            _PG.Desconectar()
            If vsResposta <> "" Then MsgBox(vsResposta)

        End If
    End Sub
    Private Sub MarcaçãoOFFLineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MarcaçãoOFFLineToolStripMenuItem.Click
        ' Offline RPJ entry is turned on only after three gates, checked in order: user profile,
        ' current mode and the provider's permission.
        If _u.vbUsuarioCadastro = True Then
            MsgBox("Seu perfil de usuário não permite acesso a essa funcionalidade.")
            Exit Sub
        End If

        If vnGlo_ModoAtual = 0 Then
            ' Inside this branch the mode is 0, so the IIf chain names RETAGUARDA.
            MsgBox("O modo " & IIf(vnGlo_ModoAtual = "0", "RETAGUARDA", IIf(vnGlo_ModoAtual = "1", "CONSULTA", "EXAME")) & " não permite o uso do registro RPJ (Registro Posterior Justificado).")
            Exit Sub
        End If

        If oMedicoConveniado.LiberaDigitacaoOffLine = False Then
            MsgBox("O prestador  " & oMedicoConveniado.Nome & " não tem autorizão para digitação de Registros Off Line. Para liberação entre em contato com a PELRENOR. ")
            Exit Sub
        End If
        ' The attendance form must exist before the justification is asked for, since its fields
        ' are set below.
        If frmAtendimento Is Nothing OrElse frmAtendimento.IsDisposed Then ChamaAtendimento()
        vsJustificativa = InputBox("Informe uma justificativa para esses registros sem a identificação biométrica.")
        ' Trim is used only for the emptiness test. The 10 and 100 bounds apply to the untrimmed
        ' text, so leading and trailing spaces count toward the length.
        If Trim(vsJustificativa) = "" Then
            MsgBox("Obrigatório informar uma justificativa")
        ElseIf vsJustificativa.Length < 10 Then
            MsgBox("A Justificativa precisa ter no mínimo 10 caracteres.")
        ElseIf vsJustificativa.Length > 100 Then
            MsgBox("Informe no máximo 100 caracteres.")
        Else
            ' Both global flags are set together. The password group is hidden and saving is
            ' enabled because no biometric check takes place in this mode.
            vbModoOFFLine = True
            vbModoRPJ = True
            frmAtendimento.vsJustificativa = vsJustificativa
            frmAtendimento.grpSenha.Visible = False
            frmAtendimento.lblSenha.Visible = False
            frmAtendimento.lblSituacao.Text = ""
            frmAtendimento.BtnGravar.Enabled = True
            MsgBox("Para concluir o registro, se houver algum procedimento selecione-o, a seguir clique em SALVAR Atendimento.")
            ' Providers in Modo "4" get a further warning that RPJ attendances are not left
            ' pending.
            If oMedicoConveniado.Modo = "4" Then
                MsgBox("Atenção, ao inserir atendimentos no MODO RPJ-Registro Posterior Justificado, o atendimento não ficará pendente, portanto, informe consulta e procedimentos extras juntos.")
            End If
            ' The flag was set to True just above, so the form turns yellow here as the visible
            ' sign of offline mode.
            If vbModoOFFLine = True Then
                Me.BackColor = System.Drawing.Color.Yellow
            Else
                Me.BackColor = System.Drawing.Color.White
            End If
            Exit Sub
        End If

        ' Reached only when the justification was rejected. Both flags are cleared and saving is
        ' disabled, undoing any earlier activation.
        vbModoOFFLine = False
        vbModoRPJ = False
        frmAtendimento.BtnGravar.Enabled = False

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The doctor id is sent as Base64 of its UTF-8 text (for example "12" becomes "MTI="),
        ' together with the value _s.CriptaLogin returns for the current login and password.
        AbreEndereco("https://portal.example/php/viewMensagemDados.php?form_id_medico=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(IdGlo_Medico)) & "&print=Solsalia&u=" & _s.CriptaLogin(_u.Login, _u.Senha))
    End Sub

    Private Sub BtnGoogleMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGoogleMaps.Click
        ' An empty address stops with a message. Otherwise the address is appended to a map search
        ' query that already holds a fixed city and state.
        If oMedicoConveniado.Endereco = "" Then
            MsgBox("Endereço não disponível")
        Else
            AbreEndereco("http://maps.google.com/maps?q=Dormelia,+RS+,+," & oMedicoConveniado.Endereco)
        End If
    End Sub

    Private Sub BtnAnyDesk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnyDesk.Click
        ' Launches the remote-support executable through _util.ExecutaShell with a normal, focused
        ' window style.
        _util.ExecutaShell("anydesk.exe", "AnyDesk", "", AppWinStyle.NormalFocus, "https://downloads.municipio.example/ferramentas/anydesk.exe", True)
    End Sub

    Private Sub BalcãoDeAtendimentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalcãoDeAtendimentoToolStripMenuItem.Click
        ChamaBalcao()
    End Sub
    ''' <summary>
    ''' Hides the chart panel, closes the attendance and contributor forms, then reuses or creates
    ''' the counter form as an MDI child.
    ''' </summary>
    Private Sub ChamaBalcao()
        '-----------------------------------------------------------------------------------------------------------------
        'CHAMA BALCÃO 
        '-----------------------------------------------------------------------------------------------------------------
        panGrafico.Visible = False
        Try
            If IsNothing(frmContribuinte) = False Then
                frmContribuinte.Close()
            End If
            If IsNothing(frmAtendimento) = False Then
                frmAtendimento.Close()
            End If


            ' A new instance is made when the field is empty. When the field holds a form that has
            ' no MDI parent, the default FormBalcao instance takes its place and is re-parented. A
            ' form that still has a parent is reused as it is.
            If IsNothing(frmBalcao) Then
                frmBalcao = New FormBalcao
                frmBalcao.MdiParent = Me
            Else
                If frmBalcao.MdiParent Is Nothing Then
                    frmBalcao = FormBalcao
                    frmBalcao.MdiParent = Me
                End If
            End If

            ' On screens 1024 pixels wide or narrower, the width is forced to 868.
            If Screen.PrimaryScreen.Bounds.Width <= 1024 Then
                frmBalcao.Width = 868
            End If

            frmBalcao.Show()
            frmBalcao.Activate()
            frmBalcao.CmbMatricula.Focus()
        Catch ex As Exception
            ' Any error while opening or focusing closes the counter form.
            frmBalcao.Close()
        End Try

    End Sub

    Private Sub TesteEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TesteEmailToolStripMenuItem.Click
        ' Uses the attendance form's patient, or falls back to a new ClsPessoa when that form
        ' reference is Nothing.
        _Pessoa = If(frmAtendimento Is Nothing, New ClsPessoa, frmAtendimento._Pessoa)
        ' And binds tighter than Or, so the test reads as (titular address set and titular type
        ' "E") or (own address set and own type "E").
        If _Pessoa.EmailTitular <> "" And _Pessoa.TipoComunicacaoTitular = "E" Or _Pessoa.Email <> "" And _Pessoa.TipoComunicacao = "E" Then   '  pessoa tem tipo de comunicação Email, notificar por Email

            Dim mail As New ClsMail("Pelrenor - Solsalia")
            mail.vsAssunto = "TESTE de envio de email PELRENOR"
            mail.vbHTML = True
            ' vbHTML is set just above, so the HTML body with <BR> breaks is the one built.
            If mail.vbHTML Then
                mail.vsMensagem = "Comunicamos o teste de envio de email pelo Solsalia<BR>"
                mail.vsMensagem &= "Em " & Format(Date.Today, "dd/MM/yyyy") & ",as " & Format(Date.Now, "HH:mm") & ", matricula " & _Pessoa.Matricula & ", paciente " & _Pessoa.Nome & ".<BR>"
                mail.vsMensagem &= "<BR> PELRENOR/Solsalia"
                ' The unsubscribe link carries the person id as Base64 of its UTF-8 text.
                mail.vsMensagem &= "<BR><BR><font size=2> clique <a href='portal.example/php/formMensagemDesativa.php?p=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(_Pessoa.Id)) & "'> aqui</a> para não receber mais mensagens.</font>"
            Else
                mail.vsMensagem = "Comunicamos o teste de envio de email pelo Solsalia" & Chr(10) & Chr(13)
                mail.vsMensagem &= "Em " & Format(Date.Today, "dd/MM/yyyy") & ",as " & Format(Date.Now, "HH:mm") & ", matricula " & _Pessoa.Matricula & ", paciente " & _Pessoa.Nome & "." & Chr(10) & Chr(13)
                mail.vsMensagem &= Chr(13) & " PELRENOR/Solsalia"
                mail.vsMensagem &= Chr(13) & " clique <a href='portal.example/php/formMensagemDesativa.php?p=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(_Pessoa.Id)) & "'> aqui</a> para não receber mais mensagens."
            End If
            mail.vbAutomatico = True
            mail.vbAutenticacaoSegura = True
            ' The titular address goes into the copy field only if it contains "@".
            If _Pessoa.EmailTitular <> "" And InStr(_Pessoa.EmailTitular, "@") > 0 Then mail.vsEmailComCopia = _Pessoa.EmailTitular

            ' The person's own address wins as recipient and must contain "@". If it is present
            ' but lacks "@", nothing is sent. With no own address, the copy address becomes the
            ' main recipient and the copy is cleared, so the titular receives the message once.
            If _Pessoa.Email <> "" Then
                If InStr(_Pessoa.Email, "@") > 0 Then
                    mail.vsEmail = _Pessoa.Email
                    mail.Enviar()
                End If

            Else
                If mail.vsEmailComCopia <> "" Then
                    mail.vsEmail = mail.vsEmailComCopia
                    mail.vsEmailComCopia = ""
                    mail.Enviar()
                End If
            End If

        End If
    End Sub

    Private Sub MnuAtendimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAtendimento.Click
        ChamaAtendimento()
    End Sub
    ''' <summary>
    ''' Hides the chart panel and closes the contributor form, then shows the attendance form as an
    ''' MDI child. When the field is already set, it is replaced by the default FormAtendimento
    ''' instance on each call.
    ''' </summary>
    Public Sub ChamaAtendimento()
        '-----------------------------------------------------------------------------------------------------------------
        'CHAMA ATENDIMENTOS 
        '-----------------------------------------------------------------------------------------------------------------
        panGrafico.Visible = False

        Try

            If IsNothing(frmContribuinte) = False Then
                frmContribuinte.Close()
            End If

            If IsNothing(frmAtendimento) Then
                frmAtendimento = New FormAtendimento
                frmAtendimento.MdiParent = Me
            Else
                frmAtendimento = FormAtendimento
                frmAtendimento.MdiParent = Me
            End If
            ' The height is kept at 600 or more, and narrow screens get the same 868 width as the
            ' counter form.
            If frmAtendimento.Height < 600 Then frmAtendimento.Height = 600

            If Screen.PrimaryScreen.Bounds.Width <= 1024 Then
                frmAtendimento.Width = 868
            End If

            frmAtendimento.Show()
            frmAtendimento.Activate()
            frmAtendimento.CmbMatricula.Focus()
        Catch ex As Exception
            ' Any error while showing or focusing closes the attendance form.
            frmAtendimento.Close()
        End Try
    End Sub

    Private Sub MnuCadastro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCadastro.Click
        ChamaCadastro()
    End Sub
    ''' <summary>
    ''' Mirrors ChamaAtendimento for the contributor form, closing the attendance form first.
    ''' </summary>
    Public Sub ChamaCadastro()
        '-----------------------------------------------------------------------------------------------------------------
        'CHAMA CADASTRO 
        '-----------------------------------------------------------------------------------------------------------------
        panGrafico.Visible = False


        If IsNothing(frmAtendimento) = False Then
            frmAtendimento.Close()
        End If


        If IsNothing(FormContribuinte) Then
            frmContribuinte = New FormContribuinte
            frmContribuinte.MdiParent = Me
        Else
            frmContribuinte = FormContribuinte
            frmContribuinte.MdiParent = Me
        End If


        ' Only the show, activate and focus steps are guarded; an error in any of them closes the
        ' contributor form.
        Try
            frmContribuinte.Show()
            frmContribuinte.Activate()
            frmContribuinte.CmbMatricula.Focus()
        Catch ex As Exception

            frmContribuinte.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The three named split buttons each open a site or page, or show an alert text, and stop. Any
    ''' other item falls through to the re-login path below.
    ''' </summary>
    Private Sub StatusStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

        If e.ClickedItem.Name = "ToolStripSplitButton1" Then
            AbreEndereco("http://www.municipio.example")
            Exit Sub
        End If

        If e.ClickedItem.Name = "ToolStripSplitButton2" Then
            AbreEndereco("https://www.municipio.example/informatica")
            Exit Sub
        End If

        If e.ClickedItem.Name = "ToolStripSplitButton3" Then
            MsgBox("Opção Alerta")
            Exit Sub
        End If

        ' Both child forms are closed before the login dialog so that their screens are not left
        ' open across a change of user.
        If IsNothing(frmAtendimento) = False Then
            frmAtendimento.Close()
        End If
        If IsNothing(frmContribuinte) = False Then
            frmContribuinte.Close()
        End If
        ' ShowDialog blocks until the login form closes, so the session line refreshed next
        ' reflects the login just made.
        frmLogin.ShowDialog()

        AtualizaLinhaSessao()
    End Sub

    ' A linha da sessão na barra de status: estação, usuário e perfis (também a cada volta do Timer1)
    Private Sub AtualizaLinhaSessao()
        ' Nothing is written unless the user is validated, so the label keeps its previous text.
        ' The profile flags are independent: a user with both the operação and suporte flags gets
        ' both appended, in that order.
        If _u.vbUsuarioValidado = True Then
            ToolStripStatusLabel1.Text = "Estação: " & _w.Nome & ", IP: " & _w.IP & ", Usuário: " & _u.Nome
            If _u.vbUsuarioPrestador = True Then ToolStripStatusLabel1.Text &= ", Perfil: OPERAÇÃO"
            If _u.vbUsuarioCadastro = True Then ToolStripStatusLabel1.Text &= ", Perfil: CADASTRO"
            If _u.vbUsuarioSuporte = True Then ToolStripStatusLabel1.Text &= ", Perfil: SUPORTE"
        End If
    End Sub

    Private Sub BtnAutoAjuda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutoAjuda.Click
        ' The help page gets the same _s.CriptaLogin value as the message page. The three numeric
        ' arguments to MostrarPaginaWeb are passed as zero.
        MostrarPaginaWeb("https://portal.example/php/formHelp.php?&print=Solsalia&u=" & _s.CriptaLogin(_u.Login, _u.Senha), 0, "Solsalia AutoAjuda", 0, 0)
    End Sub
End Class
