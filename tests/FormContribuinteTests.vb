Imports System.Net
Imports System.Reflection

''' <summary>
''' O cadastro de contribuintes pelos próprios tratadores de eventos do formulário.
''' </summary>
Public Class FormContribuinteTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test, built and shown by the constructor and closed in Dispose; xUnit makes a
    ''' new instance for every test, so each test starts with a fresh form.
    ''' </summary>
    Private ReadOnly frm As FormContribuinte
    ''' <summary>
    ''' A random 8-digit number, from 10000000 to 99999998, reused as matricula, name suffix, CPF
    ''' base, phone, e-mail and reader folder name, so rows left by other tests or runs rarely
    ''' collide with this test's rows.
    ''' </summary>
    Private ReadOnly vsUnico As String = CStr(New Random().Next(10000000, 99999999))

    ''' <summary>
    ''' Resets the test database and replaces the Main globals the form reads, and points the transp
    ''' connection at SOLSALIA_TESTE_TRANSP, all before the form is constructed.
    ''' </summary>
    Public Sub New()
        BancoTeste.Prepara()
        Main._s = New ClsSessao
        Main._t = New cTools
        Main._u = New ClsUsuario With {.Login = "teste_contrib"}
        Main._w = New ClsWorkstation
        ' Cleared so no person from an earlier test is current when the form starts.
        Main._gPessoa = Nothing
        Main.StrConection_NPG_Transp = Environment.GetEnvironmentVariable("SOLSALIA_TESTE_TRANSP")
        ' a pasta do leitor biométrico (substituto): cada imagem nova nela é uma digital lida
        Environment.SetEnvironmentVariable("SOLSALIA_LEITOR_PASTA", IO.Path.Combine(IO.Path.GetTempPath(), "leitor_" & vsUnico))
        ' Created only after the reader folder variable is set; ColocaDedo later reads the same
        ' variable to know where to write finger images.
        frm = New FormContribuinte
        ' Show raises Load, and DoEvents drains the queued messages, so the startup handlers have
        ' finished before any test step.
        frm.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes and disposes the form after each test so windows do not pile up in
    ''' Application.OpenForms across tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
    End Sub

#Region "Apoio"
    ''' <summary>
    ''' Searches the whole control tree by name; if no control matches, indexing the empty array
    ''' throws, and a wrong T makes CType throw, so a renamed control fails the test at once.
    ''' </summary>
    Private Function Ctl(Of T As Control)(ByVal vsNome As String) As T
        Return CType(frm.Controls.Find(vsNome, True)(0), T)
    End Function

    Private Sub Clica(ByVal vsNome As String)
        ' Hands the control, the protected method name OnClick and empty args to Dispara, so the
        ' form's Click handlers run without mouse input.
        Dispara(Ctl(Of Control)(vsNome), "OnClick", EventArgs.Empty)
    End Sub

    ' digita o texto na caixa, tecla a tecla (WM_CHAR), depois de apagá-la
    Private Sub Digita(ByVal txt As TextBox, ByVal vsTexto As String)
        txt.Text = ""
        For Each c As Char In vsTexto
            ' Each char becomes a 0x102 message whose wParam is the char code, passed to TextBox's
            ' non-public WndProc by reflection, so the box's key handling sees typed keys rather
            ' than a Text assignment; reading txt.Handle creates the window handle if it does not
            ' exist yet.
            GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt, {Message.Create(txt.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    Private Sub Espera(ByVal vbPronto As Func(Of Boolean))
        ' Polls for at most 15 seconds, pumping the message queue every 20 ms so timers and
        ' UI-thread updates can run while waiting.
        Dim dtLimite As Date = Now.AddSeconds(15)
        Do Until vbPronto() Or Now > dtLimite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' The condition is evaluated once more after the loop, so a timeout fails the test here
        ' instead of letting it go on with stale state.
        Assert.True(vbPronto())
    End Sub

    ' coloca no leitor a imagem de um dedo (cristas onduladas) e espera a leitura
    Private Sub ColocaDedo(ByVal vsArquivo As String)
        ' Counts the list entries before the image is written, so only lines added by this reading
        ' are checked; an older "Digital extraída" line cannot satisfy the wait.
        Dim vnLidas As Integer = frm.ListBox1.Items.Count
        Using bmp As New Bitmap(256, 256)
            For y As Integer = 0 To 255
                For x As Integer = 0 To 255
                    ' Each pixel is a gray tone 128 + 120 times a sine, so it stays between 8 and
                    ' 248, inside the 0 to 255 range Color.FromArgb accepts; the inner sine bends
                    ' the stripes, and at x = 0, y = 0 the tone is 128.
                    Dim vnTom As Integer = 128 + 120 * Math.Sin((x + 0.3 * y + 8 * Math.Sin(y / 20.0)) / 3.0)
                    bmp.SetPixel(x, y, Color.FromArgb(vnTom, vnTom, vnTom))
                Next
            Next
            ' Written under the folder named by SOLSALIA_LEITOR_PASTA, the same value the
            ' constructor set.
            bmp.Save(IO.Path.Combine(Environment.GetEnvironmentVariable("SOLSALIA_LEITOR_PASTA"), vsArquivo), Imaging.ImageFormat.Png)
        End Using
        Espera(Function() frm.ListBox1.Items.Cast(Of Object).Skip(vnLidas).Any(Function(i) CStr(i).StartsWith("Digital extraída")))
    End Sub

    ''' <summary>
    ''' Takes the first nine characters of vsBase and appends two check digits: each pass weights
    ''' the digits from length+1 down to 2, takes the sum mod 11, and appends 0 when the remainder
    ''' is under 2, else 11 minus it. For "123456789" the sums are 210 (remainder 1, digit 0) and
    ''' 255 (remainder 2, digit 9), giving "123.456.789-09".
    ''' </summary>
    Private Shared Function CPFValido(ByVal vsBase As String) As String
        Dim vsNum As String = vsBase.Substring(0, 9)
        For d As Integer = 0 To 1
            Dim vnSoma As Integer = 0
            For i As Integer = 0 To vsNum.Length - 1
                ' Val on a single digit char gives its numeric value.
                vnSoma += Val(vsNum(i)) * (vsNum.Length + 1 - i)
            Next
            vsNum &= CStr(If(vnSoma Mod 11 < 2, 0, 11 - vnSoma Mod 11))
        Next
        ' The mask lays the eleven digits out as 000.000.000-00, padding with zeros on the left if
        ' the number lost leading zeros in CLng.
        Return Format(CLng(vsNum), "000\.000\.000\-00")
    End Function

    ' titular ativo de matricula única; carregado no formulário pela matricula (Enter)
    Private Function CarregaTitular() As Integer
        ' Inserts an active titular of type 2 with a fixed birth date; the CPF, the phone "11"
        ' plus vsUnico and the e-mail set here are what the CPF search, SMS and e-mail tests later
        ' check, and RETURNING yields the new id.
        Dim vnId As Integer = Valor("insert into pessoas (matricula, nome, situacao, id_tipo_usuario, cpf, dt_nascimento, sexo, num_celular, email) " &
                                    "values (@p1, @p2, 'A', 2, @p3, '1980-05-10', 'M', @p4, @p5) returning id_pessoa",
                                    vsUnico, "TITULAR " & vsUnico, CPFValido(vsUnico & "1"), "11" & vsUnico, "t" & vsUnico & "@exemplo.test")
        ' Loads the new row into the form by matricula, so every test that calls this starts with
        ' the titular on screen.
        Carrega(vsUnico)
        Return vnId
    End Function

    ' carrega no formulário a pessoa da matricula (Enter), sem o filtro do nome da pessoa anterior
    Private Sub Carrega(ByVal vsMatricula As String)
        frm.txtNome.Text = ""
        Ctl(Of ComboBox)("CmbMatricula").Text = vsMatricula
        ' An Enter KeyDown on the matricula combo is what makes the form load the typed matricula.
        Dispara(Ctl(Of ComboBox)("CmbMatricula"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub
#End Region

    <Fact>
    Public Sub PesquisaPorMatriculaNomeECPF()
        CarregaTitular()
        Assert.Equal("TITULAR " & vsUnico, frm.txtNome.Text)
        ' nascido em 10/05/1980: a idade em anos completos
        Assert.StartsWith("Idade: " & (Today.Year - 1980 - If(Today < New Date(Today.Year, 5, 10), 1, 0)) & " anos.", frm.lblIdade.Text)
        ' na véspera do aniversário de 35 anos a idade ainda é 34
        Valor("update pessoas set dt_nascimento=@p1 where matricula=@p2", Today.AddYears(-35).AddDays(1), vsUnico)
        ' Reloaded so the form recomputes the age; with the birthday falling tomorrow, 35 years
        ' minus one day is still 34.
        Carrega(vsUnico)
        Assert.StartsWith("Idade: 34 anos.", frm.lblIdade.Text)

        ' After clearing, a search by the full name must refill the matricula combo with this
        ' titular's matricula.
        Clica("BtnLimpar")
        frm.txtNome.Text = "TITULAR " & vsUnico
        Clica("btnPesquisar")
        Assert.Equal(vsUnico, Ctl(Of ComboBox)("CmbMatricula").Text)

        Clica("BtnLimpar")
        ' "123.456.789-00" fails the check-digit rule, since CPFValido gives "-09" for the same
        ' first nine digits.
        Ctl(Of TextBox)("txtCPFPesquisa").Text = "123.456.789-00"
        ' The message texts the form shows during the click are read back from dlg.Mensagens.
        Using dlg As New Dialogos()
            Clica("BtnPesquisaCPF")
            Assert.Contains("CPF inválido !", dlg.Mensagens)
        End Using
        ' The same valid CPF stored by CarregaTitular must load the titular.
        Ctl(Of TextBox)("txtCPFPesquisa").Text = CPFValido(vsUnico & "1")
        Clica("BtnPesquisaCPF")
        Assert.Equal("TITULAR " & vsUnico, frm.txtNome.Text)
    End Sub

    <Fact>
    Public Sub PesquisaAvancadaPelosFiltrosVisiveis()
        ' A new secretaria holding exactly two people, so the filtered search has these two rows.
        Dim vnSecretaria As Integer = Valor("insert into secretaria (nome) values (@p1) returning id_secretaria", "SEC " & vsUnico)
        For Each vsNome As String In {"A1", "A2"}
            Valor("insert into pessoas (matricula, nome, situacao, id_tipo_usuario, id_secretaria) values (@p1, @p1, 'A', 2, @p2) returning id_pessoa", vsNome & vsUnico, vnSecretaria)
        Next
        ' Reloads the secretaria combo so it includes the row just inserted.
        Main._t.CarregaCombo(Ctl(Of ComboBox)("CmbPesquisaSecretaria"), "SELECT id_secretaria, nome FROM secretaria order by nome")
        Dim pnFiltros As Panel = Ctl(Of Panel)("Panel3")
        ' o primeiro clique mostra os filtros; o segundo pesquisa por eles e exibe a matricula
        Clica("BtnPesquisaAvançada")
        ' After the first click the cargo filter lies inside the panel's client area, so the
        ' filters are in view.
        Assert.True(Ctl(Of ComboBox)("CmbPesquisaCargo").Bottom <= pnFiltros.ClientSize.Height)
        Main._t.PosicionaCombo(Ctl(Of ComboBox)("CmbPesquisaSecretaria"), vnSecretaria)
        ' With the secretaria chosen, the second click runs the search.
        Clica("BtnPesquisaAvançada")
        Dim grd As DataGridView = Ctl(Of DataGridView)("grdContribuintes")
        Assert.Equal(2, grd.Rows.Count)
        Assert.True(grd.Columns(7).Visible)
        ' After searching, the cargo filter sits at or below the panel's bottom edge, out of view
        ' again.
        Assert.True(Ctl(Of ComboBox)("CmbPesquisaCargo").Top >= pnFiltros.ClientSize.Height)
    End Sub

    <Fact>
    Public Sub SalvaAlteracaoENovoDependente()
        Dim vnTitular As Integer = CarregaTitular()
        ' Reads the form's private _Pessoa by reflection and checks it is the very object held in
        ' Main._gPessoa, not a copy.
        Assert.Same(Main._gPessoa, GetType(FormContribuinte).GetField("_Pessoa", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))

        frm.txtEndereco.Text = "RUA NOVA " & vsUnico
        ' The text given to Dialogos answers the prompt for a reason, which the check below finds
        ' in alteracao.motivo keyed by the titular's id.
        Using New Dialogos("mudou de endereço")
            Clica("BtnSalvar")
        End Using
        Assert.Equal("RUA NOVA " & vsUnico, Valor("select endereco from pessoas where id_pessoa=@p1", vnTitular))
        Assert.Equal("mudou de endereço", Valor("select motivo from alteracao where id_usuario=@p1", vnTitular))

        ' Starts a new dependent: the name box is cleared while the matricula stays, so the saved
        ' dependent shares the titular's matricula.
        Clica("BtnSalvarDependente")
        Assert.Equal("", frm.txtNome.Text)
        frm.txtNome.Text = "DEPENDENTE " & vsUnico
        ' Type 1 for the dependent, against type 2 for the titular from CarregaTitular.
        Main._t.PosicionaCombo(frm.cmbTipoUsuario, 1)
        Using New Dialogos()
            Clica("BtnSalvar")
        End Using
        Assert.Equal(1, Valor("select id_tipo_usuario from pessoas where matricula=@p1 and nome=@p2", vsUnico, "DEPENDENTE " & vsUnico))
        Assert.Equal("Titular: TITULAR " & vsUnico, Ctl(Of Label)("lblTitular").Text)

        frm.TabControl1.SelectedTab = frm.TabDependentes
        ' Selecting the tab and clicking the tab control fills the dependents grid; 2 rows means
        ' the titular plus the new dependent of the same matricula.
        Clica("TabControl1")
        Assert.Equal(2, frm.GrdDependentes.Rows.Count)
    End Sub

    <Fact>
    Public Sub BairroECidadeSalvosEMostrados()
        Dim vnId As Integer = CarregaTitular()
        ' Typed through Digita rather than set with Text, so the boxes' key handling runs on each
        ' character.
        Digita(frm.txtBairro, "JARDIM DAS ACACIAS")
        Digita(frm.txtCidade, "SAO JOSE DOS CAMPOS")
        Using New Dialogos("mudou de cidade")
            Clica("BtnSalvar")
        End Using
        ' Both fields must reach the database; concat joins them with a slash for one comparison.
        Assert.Equal("JARDIM DAS ACACIAS/SAO JOSE DOS CAMPOS", Valor("select concat(bairro, '/', cidade) from pessoas where id_pessoa=@p1", vnId))

        ' Clearing and reloading shows the values come back from the database, not from what was
        ' typed.
        Clica("BtnLimpar")
        Carrega(vsUnico)
        Assert.Equal("JARDIM DAS ACACIAS", frm.txtBairro.Text)
        Assert.Equal("SAO JOSE DOS CAMPOS", frm.txtCidade.Text)
    End Sub

    <Fact>
    Public Sub LimparDeixaSemContribuinteAteNovaCarga()
        CarregaTitular()
        ' After clearing, delete must refuse with the selection message, as no person is loaded
        ' any more.
        Clica("BtnLimpar")
        ' No answers any confirmation, so nothing is deleted in either attempt.
        Using dlg As New Dialogos(DialogResult.No)
            Clica("BtnExclui")
            Assert.Contains("Selecione um contribuinte", dlg.Mensagens)
        End Using

        ' Once reloaded, delete asks for a confirmation naming the titular.
        Carrega(vsUnico)
        Using dlg As New Dialogos(DialogResult.No)
            Clica("BtnExclui")
            Assert.Contains("Confirma a exclusão do contribuinte TITULAR " & vsUnico & " ?", dlg.Mensagens)
        End Using
    End Sub

    <Fact>
    Public Sub AbasAbertasMostramAPessoaCarregada()
        ' a matricula do titular tem também um dependente; B e C são titulares sós, só B com provento
        Dim vnId As Integer = CarregaTitular()
        ' só o titular tem foto
        Using bmp As New Bitmap(30, 40), ms As New IO.MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Valor("insert into upload (id_tipo_upload, id_tabela_vinculada, imagem) values (33, @p1, @p2)", vnId, ms.ToArray())
        End Using
        ' Reloaded after the upload insert so the picture box shows the stored 30×40 image, whose
        ' height is 40.
        Carrega(vsUnico)
        Assert.Equal(40, frm.picPessoa.Image.Height)
        ' The dependent and people B and C are inserted after the load, so the counts below come
        ' from reading the database when a tab opens or a person loads.
        Valor("insert into pessoas (matricula, nome, situacao, id_tipo_usuario) values (@p1, @p2, 'A', 1)", vsUnico, "DEPENDENTE " & vsUnico)
        For Each vsMatricula As String In {"B" & vsUnico, "C" & vsUnico}
            Valor("insert into pessoas (matricula, nome, situacao, id_tipo_usuario) values (@p1, @p1, 'A', 2)", vsMatricula)
        Next
        ' Only B gets a proventos row.
        Valor("insert into pessoas_proventos (matricula, ano, mes, tipo, valor) values (@p1, 2024, 1, 'T', 100)", "B" & vsUnico)

        frm.TabControl1.SelectedTab = frm.TabDependentes
        Clica("TabControl1")
        Assert.Equal(2, frm.GrdDependentes.Rows.Count)
        ' Loading B while the dependents tab is open must refresh that grid to B alone and clear
        ' the photo, since B has none.
        Carrega("B" & vsUnico)
        Assert.Equal(1, frm.GrdDependentes.Rows.Count)
        Assert.Null(frm.picPessoa.Image)

        frm.TabControl1.SelectedTab = Ctl(Of TabPage)("TabProventos")
        Clica("TabControl1")
        Assert.Equal(1, frm.GrdProventos.Rows.Count)
        ' Loading C while the proventos tab is open must empty that grid, since C has no
        ' proventos.
        Carrega("C" & vsUnico)
        Assert.Equal(0, frm.GrdProventos.Rows.Count)
    End Sub

    <Fact>
    Public Sub DocumentoEnviaMostraEApaga()
        Dim vnId As Integer = CarregaTitular()
        ' A real 40×30 JPEG in the temp folder, named with vsUnico so runs do not overwrite each
        ' other's files.
        Dim vsArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "cpf_" & vsUnico & ".jpg")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(vsArquivo, Imaging.ImageFormat.Jpeg)
        End Using
        ' a janela de arquivos do Mono abre na última pasta que guardou ou, se ela não existe mais, na Área de
        ' Trabalho, e sem pasta existente não aceita nome nenhum
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        ' escolhe o arquivo na janela de arquivos (nome digitado, botão Abrir); depois responde OK ao aviso
        Dim tmArquivo As New Timer With {.Interval = 50}
        ' A WinForms timer ticks on the UI thread, so it keeps firing inside the modal loops the
        ' click below opens; each tick handles whichever modal form was opened last.
        AddHandler tmArquivo.Tick, Sub()
                                       Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
                                       If f Is Nothing Then Return
                                       ' The file dialog is told apart by a button reading "Open"
                                       ' once the & mnemonic is removed; any other modal form,
                                       ' such as the notice after upload, is closed with OK.
                                       Dim btnAbrir As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                                       If btnAbrir Is Nothing Then
                                           f.DialogResult = DialogResult.OK
                                       Else
                                           ' The path goes into the dialog's editable DropDown
                                           ' combo before Open is pressed.
                                           f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = vsArquivo
                                           btnAbrir.PerformClick()
                                       End If
                                   End Sub
        tmArquivo.Start()
        ' Returns only after the dialogs close; the timer is then disposed so it cannot answer
        ' forms in later steps.
        Clica("BtnUploadCPF")
        tmArquivo.Dispose()
        ' Exactly one upload row of type 22 must be linked to the titular, with the view button
        ' enabled.
        Assert.Equal(1L, Valor("select count(*) from upload where id_tabela_vinculada=@p1 and id_tipo_upload=22", vnId))
        Assert.True(frm.BtnVerCPF.Enabled)

        Clica("BtnVerCPF")
        ' Single fails if no viewer or more than one is open; width 40 matches the saved bitmap.
        Dim frmDoc As formExibeDocumento = Application.OpenForms.OfType(Of formExibeDocumento)().Single()
        Assert.Equal(40, frmDoc.picDocumento.Image.Width)
        frmDoc.Close()

        ' Yes confirms the deletion; afterwards no type-22 row remains and the view button is
        ' disabled.
        Using New Dialogos(DialogResult.Yes)
            Clica("BtnApagarCPF")
        End Using
        Assert.Equal(0L, Valor("select count(*) from upload where id_tabela_vinculada=@p1 and id_tipo_upload=22", vnId))
        Assert.False(frm.BtnVerCPF.Enabled)
    End Sub

    <Fact>
    Public Sub DocumentoPDFVaiAoVisualizadorDaAreaDeTrabalho()
        Dim vnId As Integer = CarregaTitular()
        ' Bytes starting with the PDF header, stored directly as a type-22 upload so no file
        ' dialog is needed.
        Dim bPDF As Byte() = Text.Encoding.ASCII.GetBytes("%PDF-1.4 cpf " & vsUnico)
        Valor("insert into upload (id_tipo_upload, id_tabela_vinculada, imagem) values (22, @p1, @p2)", vnId, bPDF)
        ' Enter on the matricula combo reloads the titular so the form sees the new upload.
        Dispara(Ctl(Of ComboBox)("CmbMatricula"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Using New Dialogos()
            ' o arquivo temporário com o PDF vai ao navegador substituto; o formExibeDocumento não abre
            Dim vsArquivo As String = EnderecoAberto(Sub() Clica("BtnVerCPF"))
            ' The file handed to EnderecoAberto must hold exactly the stored bytes.
            Assert.Equal(bPDF, IO.File.ReadAllBytes(vsArquivo))
        End Using
        Assert.Empty(Application.OpenForms.OfType(Of formExibeDocumento)())
    End Sub

    <Fact>
    Public Sub BiometriaCadastradaPelaImagemEIdentificada()
        Dim vnId As Integer = CarregaTitular()
        ' Waits for the reader status "Conectado" before any image is placed.
        Espera(Function() frm.lblSituacao.Text = "Conectado")
        ColocaDedo("dedo1.png")
        Using New Dialogos()
            Clica("BtnSalvarBiometria")
        End Using
        ' The first reading, once saved, must leave one digital row for the titular.
        Assert.Equal(1L, Valor("select count(*) from digital where id_pessoa=@p1", vnId))

        ' A second image of the same pattern must be identified as the stored digital; the
        ' expected id is read from the table inside the predicate.
        ColocaDedo("dedo2.png")
        Using dlg As New Dialogos()
            Clica("BtnConsultaBiometria")
            Assert.Contains(dlg.Mensagens, Function(m) m.StartsWith("Digital identificada. ID = " & Valor("select id_digital from digital where id_pessoa=@p1", vnId)))
        End Using
    End Sub

    <Fact>
    Public Sub BiometriaNaoGravadaMantemASenha()
        Dim vnId As Integer = CarregaTitular()
        ' A known password and flag, so the test can check they survive the failed save.
        Valor("update pessoas set senha='1234', solsalia_senha='S' where id_pessoa=@p1", vnId)
        ' qualidade boa sem modelo extraído: a gravação da digital falha
        GetType(FormContribuinte).GetField("QualidadeDaDigital", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, 3)
        Using dlg As New Dialogos()
            Clica("BtnSalvarBiometria")
            Assert.Contains("Erro ao gravar digital. Digital não localizada.", dlg.Mensagens)
        End Using
        ' The password is still '1234' after the failure.
        Assert.Equal("1234", Valor("select senha from pessoas where id_pessoa=@p1", vnId))
    End Sub

    <Fact>
    Public Sub HistoricoDeCarteirinhasAbrePorHttps()
        CarregaTitular()
        Clica("BtnHistoricoCarteirinhas")
        ' Exactly one FormPaginaWeb must be open, and its browser control's source must use https.
        Dim frmPagina As FormPaginaWeb = Application.OpenForms.OfType(Of FormPaginaWeb)().Single()
        Assert.Equal("https", frmPagina.WebView21.Source.Scheme)
        ' Closed so later tests do not find it in OpenForms.
        frmPagina.Close()
    End Sub

    <Fact>
    Public Sub EnviaSMSAoCelular()
        CarregaTitular()
        ' A free local port for a listener that captures the SMS request; the listener is started
        ' before the click.
        Dim vnPorta As Integer = PortaLivre()
        Dim tarefa As Threading.Tasks.Task(Of String) = EscutaSMS(vnPorta)
        ' Points the form's private ClsSMS at the local listener through reflection, replacing the
        ' provider address.
        CType(GetType(FormContribuinte).GetField("_SMS", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ClsSMS).vsProvedorSMS = "http://localhost:" & vnPorta & "/"
        ' The text given to Dialogos is the message typed into the prompt, later found in the
        ' request.
        Using dlg As New Dialogos("Compareça ao recadastramento")
            Clica("PicCelular")
            Assert.Contains("SMS enviado com sucesso.", dlg.Mensagens)
        End Using
        Assert.True(tarefa.Wait(5000))
        ' The request is URL-decoded before the checks so encoded characters such as ç compare as
        ' plain text.
        Assert.Contains("destino=11" & vsUnico, WebUtility.UrlDecode(tarefa.Result))
        Assert.Contains("mensagem=Compareça ao recadastramento", WebUtility.UrlDecode(tarefa.Result))
    End Sub

    <Fact>
    Public Sub EnviaEmailAoContribuinte()
        CarregaTitular()
        ' o servidor SMTP do App.config dos testes
        Dim vsDialogo As New Text.StringBuilder
        ' Listens on the SMTP port from App.config, with Val turning the setting into a number;
        ' vsDialogo accumulates the exchange for the RCPT TO check.
        Dim tarefa As Threading.Tasks.Task = EscutaSMTP(Val(System.Configuration.ConfigurationManager.AppSettings("SmtpPorta")), vsDialogo)
        Using dlg As New Dialogos("Sua carteirinha está pronta")
            Clica("PicEmail")
            Assert.Contains("Email enviado com sucesso.", dlg.Mensagens)
        End Using
        Assert.True(tarefa.Wait(5000))
        ' The recipient must be the e-mail stored by CarregaTitular.
        Assert.Contains("RCPT TO:<t" & vsUnico & "@exemplo.test>", vsDialogo.ToString)
    End Sub

End Class
