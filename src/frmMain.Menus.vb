Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Tipo de upload das planilhas de fechamento do prestador (tabela upload)
    Public Const IdTipoUploadPlanilhaFechamento As Integer = 44
    ''' <summary>
    ''' True only while MontaGraficoAtendimentos fills the month list. Setting SelectedIndex there
    ''' raises SelectedIndexChanged, and the handler skips the rebuild so the outer call builds the
    ''' chart just once.
    ''' </summary>
    Dim BolCarregandoMesGrafico As Boolean = False
    ' Atendimentos por dia (dia, atendimentos) do mês do gráfico
    Public dtGraficoAtendimentos As DataTable

#Region "Gráfico de atendimentos"

    ''' <summary>
    ''' Atendimentos do prestador por dia do mês escolhido em cmbMesGrafico (na primeira vez, o mês atual),
    ''' e o total do mês em txtTotalAtendimentosGrafico.
    ''' </summary>
    Public Sub MontaGraficoAtendimentos()
        Dim vdInicio As Date
        Dim vnTotal As Integer = 0

        ' The list is filled only on the first call: twelve entries in "MM/yyyy" layout, starting
        ' with the current month and going back eleven months. Later calls keep whatever month is
        ' selected.
        If cmbMesGrafico.Items.Count = 0 Then
            BolCarregandoMesGrafico = True
            For i As Integer = 0 To 11
                cmbMesGrafico.Items.Add(Format(Date.Today.AddMonths(-i), "MM/yyyy"))
            Next
            cmbMesGrafico.SelectedIndex = 0
            BolCarregandoMesGrafico = False
        End If

        ' Characters 1–2 of the text are the month and characters 4–7 the year, giving day 1 of
        ' that month. Any text not in the MM/yyyy layout makes CInt or the Date constructor throw.
        vdInicio = New Date(CInt(Mid(cmbMesGrafico.Text, 4, 4)), CInt(Mid(cmbMesGrafico.Text, 1, 2)), 1)

        ' The period runs from day 1 to the month's last day (AddMonths(1).AddDays(-1)). Each row
        ' is a day number and its count, so days without attendances have no row and no point.
        Dim ds As DataSet = _PG.DsQuery("SELECT extract(day from dt_alteracao)::integer as dia, count(*)::integer as atendimentos FROM atendimento " &
                                        "WHERE id_medico=@p1 and dt_alteracao between @p2 and @p3 GROUP BY 1 ORDER BY 1",
                                        oMedicoConveniado.Id, vdInicio, vdInicio.AddMonths(1).AddDays(-1))

        ' um ponto por dia
        dtGraficoAtendimentos = ds.Tables(0)
        ' The month total is the sum of the daily counts. An empty result leaves it at 0.
        For Each dr As DataRow In dtGraficoAtendimentos.Rows
            vnTotal += dr("atendimentos")
        Next
        ' O Chart do Mono não implementa áreas, séries nem DataBind (NotImplementedException): lá fica vazio e vale o total
        Try
            Chart1.DataSource = dtGraficoAtendimentos
            ' The area and series are created only on the first successful build. Later calls
            ' rebind the same series to the new DataTable.
            If Chart1.Series.Count = 0 Then
                Chart1.ChartAreas.Add(New DataVisualization.Charting.ChartArea("ChartArea1"))
                Chart1.Series.Add(New DataVisualization.Charting.Series("Atendimentos") With {.XValueMember = "dia", .YValueMembers = "atendimentos", .IsValueShownAsLabel = True})
            End If
            Chart1.DataBind()
        Catch ex As NotImplementedException
        End Try
        txtTotalAtendimentosGrafico.Text = vnTotal
    End Sub

    Private Sub cmbMesGrafico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMesGrafico.SelectedIndexChanged
        ' A month picked by the user rebuilds the chart and total. Changes made during the initial
        ' fill are ignored.
        If Not BolCarregandoMesGrafico Then MontaGraficoAtendimentos()
    End Sub

#End Region

#Region "Menus"

    Private Sub CorreçõesEmProcedimentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorreçõesEmProcedimentosToolStripMenuItem.Click
        ' com o atendimento já aberto, a correção é nele: ChamaAtendimento abriria outra instância (a padrão)
        If frmAtendimento Is Nothing OrElse frmAtendimento.IsDisposed Then ChamaAtendimento() Else frmAtendimento.Activate()
        ' Clicks the correction button on the attendance form that was just opened or activated,
        ' so the correction starts on that form.
        frmAtendimento.BtnCorrigir.PerformClick()
    End Sub

    Private Sub SobreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SobreToolStripMenuItem.Click
        MsgBox(Application.ProductName & " - versão " & Application.ProductVersion & vbCr & vbCr & _e.Nome, MsgBoxStyle.Information, "Sobre")
    End Sub

    Private Sub TabelaCBHPMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaCBHPMToolStripMenuItem.Click
        ' The report key must be set before Show: the form's Activated handler compares its title
        ' with this key, and on a change it resets the title and clears the grid.
        frmRelatoriosCredenciados.vsRelatorio = "TabelaCBHPM"
        frmRelatoriosCredenciados.Show()
    End Sub

    Private Sub TesteSMSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TesteSMSToolStripMenuItem.Click
        ' Uses the patient of the attendance form when one exists; otherwise a new ClsPessoa.
        ' Nothing is sent when that person has no mobile number.
        _Pessoa = If(frmAtendimento Is Nothing, New ClsPessoa, frmAtendimento._Pessoa)
        If _Pessoa.Celular <> "" Then
            Dim _SMS As New ClsSMS
            _SMS.idCliente = 1
            _SMS.vsRemetente = _e.Nome
            _SMS.vsProvedorSMS = ""
            ' The destination and message are set only after Inicializa succeeds. If it fails, the
            ' handler ends without any message to the user.
            If _SMS.Inicializa Then
                _SMS.vsDestino = _Pessoa.Celular
                _SMS.vsMensagem = "TESTE de envio de SMS PELRENOR/Solsalia em " & Format(Date.Today, "dd/MM/yyyy") & ", matricula " & _Pessoa.Matricula & ", paciente " & _Pessoa.Nome & "."
                _SMS.EnviarMensagem(0)
            End If
        End If
    End Sub

    Private Sub TutorialSMSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TutorialSMSToolStripMenuItem.Click
        ' The login and password reach the page only in the form returned by _s.CriptaLogin.
        MostrarPaginaWeb("https://portal.example/php/formTutorialSMS.php?&print=Solsalia&u=" & _s.CriptaLogin(_u.Login, _u.Senha), 0, "Solsalia Tutorial SMS", 0, 0)
    End Sub

    Private Sub UploadDeCredenciamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadDeCredenciamentoToolStripMenuItem.Click
        FrmUploadDocumentos.ShowDialog()
    End Sub

    Private Sub UploadPlanilhasFechamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadPlanilhasFechamentoToolStripMenuItem.Click
        ' Id 0 means no provider is configured, so the upload stops before any file is chosen.
        If oMedicoConveniado.Id = 0 Then
            MsgBox("Não foi possível identificar o Prestador atual. Para utilizar configure um Prestador.")
            Exit Sub
        End If

        Dim filedialog1 As New OpenFileDialog()
        filedialog1.Title = "Selecione a planilha de fechamento para enviar à PELRENOR"
        filedialog1.Filter = "Planilhas (*.xls, *.xlsx, *.ods, *.csv)|*.xls;*.xlsx;*.ods;*.csv"
        ' Cancelling the dialog ends the handler silently.
        If filedialog1.ShowDialog <> DialogResult.OK Then Exit Sub

        If GravaPlanilhaFechamento(filedialog1.FileName) Then
            MsgBox("Planilha de fechamento enviada com sucesso.")
        Else
            ' The failure message appends the helper's last error text.
            MsgBox("Erro ao enviar a planilha de fechamento. " & _PG.UltimoErro)
        End If
    End Sub

    ''' <summary>Guarda a planilha de fechamento escolhida para o prestador atual.</summary>
    Public Function GravaPlanilhaFechamento(StrArquivo As String) As Boolean
        ' The provider id goes in both the first and third arguments. The file path is sent with 2
        ' and Nothing for the bytes, whereas ValidaInsereImagem sends bytes with an empty path and
        ' 0. The date is today's and the hour is the current HH:mm.
        Return _PG.InsereArquivoBinario(oMedicoConveniado.Id, IdTipoUploadPlanilhaFechamento, oMedicoConveniado.Id, StrArquivo, 2, Nothing,
                                        _u.Login, _t.ObtemEnderecoIP, Date.Today, Format(Now, "HH:mm"), "A", "")
    End Function

#End Region

    ' Mantém a linha da sessão na barra de status
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Does nothing until a user object exists.
        If _u IsNot Nothing Then AtualizaLinhaSessao()
    End Sub

End Class
