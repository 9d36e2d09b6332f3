' Part of the contribuinte form that fills its lookup combos and tooltips when the form opens and
' blocks one user profile each time it is activated. It searches pessoas from the on-screen
' filters: one match is loaded straight away, and several matches appear in grdContribuintes,
' where Enter loads a row and Escape hides the grid. InicializaBotoes and ClearTextFields return
' the form to a blank state before a new record. Loading a record always goes through
' CarregaDadosContribuinte, with the person's id and False.
#Region "Imports"

Imports System.Management
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Data


#End Region

Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each lookup combo is emptied before it is filled, so it starts with no items and no leftover
    ''' text. Each query returns an id column and then a text column, sorted by the text. The
    ''' PostgreSQL to_ascii call strips accents from that text.
    ''' </summary>
    Private Sub FormContribuinte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'inicializo ao abrir a tela os dados para ficarem visiveis.
        cmbEstadoCivil.Items.Clear()
        cmbEstadoCivil.Text = ""
        cmbTipoUsuario.Items.Clear()
        cmbTipoUsuario.Text = ""
        CmbSecretaria.Items.Clear()
        CmbSecretaria.Text = ""
        CmbCargo.Items.Clear()
        CmbCargo.Text = ""

        Main._t.CarregaCombo(cmbEstadoCivil, "SELECT id_estado_civil, to_ascii(descricao,'LATIN1') as descricao FROM estado_civil order by descricao ")
        Main._t.CarregaCombo(cmbTipoUsuario, "SELECT id_tipo, to_ascii(descricao,'LATIN1') as descricao FROM tipo_usuario order by descricao ")
        Main._t.CarregaCombo(CmbSecretaria, "SELECT id_secretaria, to_ascii(nome,'LATIN1') as nome FROM secretaria order by nome")
        Main._t.CarregaCombo(CmbCargo, "SELECT id_cargo, to_ascii(nome,'LATIN1') as nome FROM cargos order by nome ")


        ' Delays are in milliseconds: a tip shows after 1 s, stays 5 s, and takes 0.5 s to appear
        ' again on the next control. ShowAlways lets tips show even while the form is not active.
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True


        toolTip1.SetToolTip(BtnLimpar, "Iniciar novo cadastro")
        toolTip1.SetToolTip(btnPesquisar, "Use também tecla F3, pesquisa contribuintes conforme filtros informados.")
        toolTip1.SetToolTip(BtnExclui, "Excluir contribuinte selecionado")
        toolTip1.SetToolTip(BtnSalvar, "Salvar dados informados")
        toolTip1.SetToolTip(BtnImprimir, "Ir para Impressão de relatório de contribuintes")
        toolTip1.SetToolTip(PicCelular, "Enviar SMS ao contribuinte")
        toolTip1.SetToolTip(PicEmail, "Enviar Email do contribuinte")
        toolTip1.SetToolTip(picPessoa, "Clique na foto para ampliar")
        toolTip1.SetToolTip(BtnSalvarRecadastramento, "Salvar dados ativando o MARCADOR de Recadastramento")
        toolTip1.SetToolTip(BtnCarteirinha, "Imprimir Carteirinha")
        toolTip1.SetToolTip(BtnHistoricoCarteirinhas, "Verificar Históricos de impressão da carteirinha")
        toolTip1.SetToolTip(BtnCENED, "Imprimir CENED")
        toolTip1.SetToolTip(BtnAtendimentos, "Verificar Históricos de Atendimentos")
        toolTip1.SetToolTip(BtnGuia, "Autorização de atendimentos médicos, fisioterápicos e hospitalares")


        toolTip1.SetToolTip(BtnUploadEndereco, "Upload de documentos")
        toolTip1.SetToolTip(BtnUploadRG, "Upload de documentos")
        toolTip1.SetToolTip(BtnUploadCPF, "Upload de documentos")
        toolTip1.SetToolTip(BtnUploadEstadoCivil, "Upload de documentos")
        toolTip1.SetToolTip(BtnUploadCargo, "Upload de documentos")

        toolTip1.SetToolTip(btnVerEndereco, "Visualizar comprovante digital")
        toolTip1.SetToolTip(BtnVerRG, "Visualizar comprovante digital")
        toolTip1.SetToolTip(BtnVerCPF, "Visualizar comprovante digital")
        toolTip1.SetToolTip(BtnVerEstadoCivil, "Visualizar comprovante digital")
        toolTip1.SetToolTip(BtnVerCargo, "Visualizar comprovante digital")

        ' A new clsSiFam is built on every load from this form's ListBox1, picMain and
        ' AxGrFingerXCtrl1, and is stored in Main._toolsSiFam.
        Main._toolsSiFam = New clsSiFam(ListBox1, picMain, AxGrFingerXCtrl1)

        ' Unlike the edit combos above, the search combos are filled without being cleared first.
        Main._t.CarregaCombo(CmbPesquisaTipoUsuario, "SELECT id_tipo, to_ascii(descricao,'LATIN1') as descricao FROM tipo_usuario order by descricao ")
        Main._t.CarregaCombo(CmbPesquisaSecretaria, "SELECT id_secretaria, to_ascii(nome,'LATIN1') as nome FROM secretaria order by nome")
        Main._t.CarregaCombo(CmbPesquisaCargo, "SELECT id_cargo, to_ascii(nome,'LATIN1') as nome FROM cargos order by nome ")

        ' If Main._gPessoa is set and has a positive Id, the form opens with that contribuinte
        ' loaded. If it is Nothing or its Id is 0 or less, the form opens blank.
        If Not Main._gPessoa Is Nothing Then
            If Main._gPessoa.Id > 0 Then
                _Pessoa = Main._gPessoa
                CmbMatricula.Text = _Pessoa.Matricula
                CarregaDadosContribuinte(_Pessoa.Id, False)
            End If
        End If


        Main._s.idEmpresa = 0

    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus, so the profile check runs on every
    ''' activation, not only the first. Hide keeps the form instance alive rather than closing it.
    ''' </summary>
    Private Sub FormContribuinte_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Main._u.vbUsuarioPrestador Then
            MsgBox("Perfil de usuário sem acesso a este formulário")
            Me.Hide()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Builds the search SQL from every filled filter. It stops with a message if the CPF is
    ''' invalid or nothing matches. Otherwise it loads the single match, or shows the matches in the
    ''' grid.
    ''' </summary>
    Private Function CarregaMatricula() As Boolean

        Dim Result As Boolean = False
        Dim ds As DataSet

        ' _Pessoa is reinitialised before the query runs, so this happens even when the search
        ' later finds nothing.
        _Pessoa.Inicializar()

        Dim sSQL As String = "select id_pessoa as Codigo, to_ascii(nome,'LATIN1') as NOME, to_ascii(descricao ,'LATIN1') as Tipo, dt_nascimento as Nascimento, sexo as Sexo, situacao as Situacao, num_celular as Celular, matricula "
        ' "where 1=1" lets every filter below be appended as " and ..." without checking whether
        ' it is the first one.
        sSQL += " from pessoas inner join tipo_usuario on id_tipo_usuario=id_tipo where 1=1 "

        If CmbMatricula.Text <> "" Then
            ' Single quotes are doubled so a value such as D'Avila stays inside the SQL string
            ' literal.
            sSQL = sSQL + " and matricula= '" + CmbMatricula.Text.Replace("'", "''") + "'"
        End If


        If txtNome.Text <> "" Then
            ' The trailing % makes this a starts-with match, so "Mar" finds both Maria and Marcos.
            sSQL = sSQL + " and nome like '" + txtNome.Text.Replace("'", "''") + "%'"
        End If

        If cmbSituacao.Text <> "" Then
            sSQL = sSQL + " and situacao= '" + RetornaSituacao(cmbSituacao) + "'"
        End If

        If cmbSituacaoAuxiliar.Text <> "" Then
            ' The numeric filters read the Id of the ComboData item that is selected, not the text
            ' shown in the combo.
            sSQL = sSQL & (" and situacao_auxiliar= '" & CType(cmbSituacaoAuxiliar.SelectedItem, ComboData).Id & "'")
        End If

        If CmbPesquisaTipoUsuario.Text <> "" Then
            sSQL = sSQL & (" and id_tipo_usuario=" & CType(CmbPesquisaTipoUsuario.SelectedItem, ComboData).Id)
        End If

        If CmbPesquisaSecretaria.Text <> "" Then
            sSQL = sSQL & (" and id_secretaria=" & CType(CmbPesquisaSecretaria.SelectedItem, ComboData).Id)
        End If

        If CmbPesquisaCargo.Text <> "" Then
            sSQL = sSQL & (" and id_cargo=" & CType(CmbPesquisaCargo.SelectedItem, ComboData).Id)
        End If

        If txtCPFPesquisa.Text <> "" Then

            If Main._t.ValidaCPF(txtCPFPesquisa.Text) = False Then
                MsgBox("CPF inválido !")
                Exit Function
            End If


            Dim strNumero As String
            ' Dots and the dash are removed, so 123.456.789-01 becomes 12345678901 before the mask
            ' is applied.
            strNumero = Replace(txtCPFPesquisa.Text, ".", "")
            strNumero = Replace(strNumero, "-", "")
            strNumero = Main._t.FormataString("###_###_###_##", strNumero)

            ' In LIKE, an underscore matches any single character. The mask's underscores
            ' therefore let a stored CPF match whatever separator it has at those positions.
            sSQL = sSQL + " and trim(cpf) like  '" + strNumero + "'"

        End If

        ' Column 2 of the select list is NOME, so results are sorted by name.
        sSQL = sSQL + " order by 2"

        ds = Main._PG.DsQuery(sSQL)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Nenhum contribuinte foi localizado !" + vbCr + vbCr + "Por favor verifique o valor informado.")
            Exit Function
        End If

        If ds.Tables(0).Rows.Count = 0 And ds.Tables(0).Rows(0).Item("situacao").ToString() = "S" Then
            MsgBox("A matricula informada está SUSPENSA !")
        End If

        '----------------------------------------------------------
        'Se retornar um único registro então faço a inserção 
        'dos dados na tela com os dados do contribuinte.
        '----------------------------------------------------------
        If ds.Tables(0).Rows.Count = 1 Then

            ' Item(0) is the Codigo column (id_pessoa). The matrícula box is then filled from
            ' _Pessoa.
            CarregaDadosContribuinte(CLng(ds.Tables(0).Rows(0).Item(0)), False)
            CmbMatricula.Text = _Pessoa.Matricula
        Else
            'caso contrario exibo a tela de pesquisa para selecao.
            grdContribuintes.BringToFront()
            grdContribuintes.Visible = True
            grdContribuintes.DataSource = ds.Tables(0)

            ' Grid column indexes follow the select list: 0 Codigo, 1 NOME, 2 Tipo, 3 Nascimento,
            ' 4 Sexo, 5 Situacao, 6 Celular, 7 matricula. Nascimento is hidden, and matricula
            ' shows only when BolPesquisaAvancada is True.
            grdContribuintes.Columns(4).Visible = True
            grdContribuintes.Columns(3).Visible = False

            'Setando as larguras

            grdContribuintes.Width = 680
            grdContribuintes.Columns(0).Width = 50
            grdContribuintes.Columns(1).Width = 230
            grdContribuintes.Columns(2).Width = 70
            grdContribuintes.Columns(4).Width = 40
            grdContribuintes.Columns(5).Width = 50
            grdContribuintes.Columns(5).Visible = True
            grdContribuintes.Columns(6).Visible = True
            grdContribuintes.Columns(6).Width = 95
            grdContribuintes.Columns(7).Visible = False
            If BolPesquisaAvancada = True Then
                grdContribuintes.Columns(7).Visible = True
            End If
            ' Focus goes to the grid so that Enter and Escape reach grdContribuintes_KeyDown
            ' straight away.
            grdContribuintes.Focus()

        End If

        ' This is reached only on the success paths. The early exits for an invalid CPF or no rows
        ' skip this cursor reset.
        Me.Cursor = Cursors.Default
        Me.Refresh()

        Return Result

    End Function
    ''' <summary>
    ''' Returns the form to a blank new-record state, hides the search grid, resets the dependant
    ''' flags and re-enables the fields that a dependant record locks.
    ''' </summary>
    Private Sub InicializaBotoes()

        grdContribuintes.Visible = False
        lblSituacao.Text = ""
        ' "01/01/1900" stands for an empty date in every date picker here. Because day and month
        ' are both 01, the string gives the same date under both day-first and month-first
        ' cultures.
        DatGestante.Value = "01/01/1900"
        txtConsignacao.Text = ""
        DatConsignacao.Value = "01/01/1900"
        DatLiberaPericia.Value = "01/01/1900"
        DatValidadeSenha.Value = "01/01/1900"
        BolPesquisaAvancada = False
        lblIdade.Text = ""

        CmbMatricula.Text = ""

        ' Any exception from clearing the photo is swallowed so that the reset continues.
        Try
            picPessoa.Image = Nothing
        Catch
        End Try

        txtNome.Text = ""
        cmbSituacao.SelectedIndex = 0
        cmbSituacaoAuxiliar.SelectedIndex = -1
        txtCPF.Text = ""
        txtRG.Text = ""
        txtEndereco.Text = ""
        txtTelefone.Text = ""
        txtCelular.Text = ""
        txtCidade.Text = ""
        txtBairro.Text = ""

        cmbSexo.SelectedIndex = -1
        cmbEstadoCivil.SelectedIndex = -1
        cmbTipoUsuario.SelectedIndex = -1
        CmbSecretaria.SelectedIndex = -1
        CmbCargo.SelectedIndex = -1
        CmbRegistroSolsalia.SelectedIndex = -1
        DatNascimento.Value = "01/01/1900"

        txtEmail.Text = ""

        DatGestante.Value = "01/01/1900"
        txtConsignacao.Text = ""
        DatConsignacao.Value = "01/01/1900"
        DatLiberaPericia.Value = "01/01/1900"

        lblDataCadastro.Text = ""
        lblBiometrias.Text = ""

        grdIdentifica.DataSource = Nothing
        GrdDependentes.DataSource = Nothing

        'Limpo os campos 
        ClearTextFields()

        vbInsercaoDependente = False
        CmbMatricula.Enabled = True

        cmbSituacaoAuxiliar.Visible = True

        '*** ABILITA A MATRICULA PARA DEPENDENTES ******
        CmbSecretaria.Enabled = True
        CmbCargo.Enabled = True
        lblTitular.Visible = False
        MatriculaExterna = ""
        '****************************************

        'Carrego as variaveis de Upload de Arquivos como zeradas.............

        IdUpload21 = 0
        ' The upload ids and StrNew paths are cleared so values from the previous contribuinte do
        ' not carry over to the next one.
        IdUpload22 = 0
        IdUpload26 = 0
        IdUpload24 = 0
        IdUpload25 = 0
        IdUpload33 = 0

        StrNew21 = ""
        StrNew22 = ""
        StrNew24 = ""
        StrNew25 = ""
        StrNew26 = ""
        StrNewFoto = ""


    End Sub

    ''' <summary>
    ''' Only the form's direct children are visited. Controls inside panels, group boxes or tabs are
    ''' not cleared here. Setting a combo's Text leaves its Items in place.
    ''' </summary>
    Public Sub ClearTextFields()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                CType(c, TextBox).Text = ""

            ElseIf TypeOf c Is ComboBox Then
                CType(c, ComboBox).Text = String.Empty

            ElseIf TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = False

            ElseIf TypeOf c Is RadioButton Then
                CType(c, RadioButton).Checked = False
            End If
        Next
    End Sub
    Private Sub grdContribuintes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdContribuintes.KeyDown
        'captura os eventos de tecla pressionada
        Dim KCode As Short = CShort(e.KeyCode)

        ' The grid is only shown with two or more rows, so CurrentRow has a row to read.
        If KCode = Keys.Enter Then
            ' Cells(0) is the Codigo (id_pessoa) column of the search result. The grid is hidden
            ' after the load, so the form's fields come into view.
            CarregaDadosContribuinte(CLng(grdContribuintes.CurrentRow.Cells(0).Value), False)
            grdContribuintes.Visible = False
        End If

        ' Escape only hides the grid. No record is loaded and the current form contents stay as
        ' they are.
        If KCode = Keys.Escape Then
            grdContribuintes.Visible = False
        End If

    End Sub

End Class
