''' <summary>
''' frmMain: o gráfico de atendimentos e o upload da planilha de fechamento.
''' </summary>
Public Class FrmMainTests

    Public Sub New()
        BancoTeste.Prepara()
        Main._t = New cTools
        Main._u = New ClsUsuario With {.Login = "teste"}
        Dim IdPrestador As Integer = Valor("insert into prestador (nome) values ('Prestador Gráfico') returning id_prestador")
        Main.oMedicoConveniado = New ClsMedico(0) With {.Id = IdPrestador}
    End Sub

    <Fact>
    Public Sub GraficoContaOsAtendimentosPorDiaDoMes()
        Dim vdMes As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        Valor("insert into atendimento (id_pessoa, id_medico, situacao, dt_alteracao) values (1, @p1, 'A', @p2), (1, @p1, 'A', @p2), (1, @p1, 'A', @p3), (1, @p1, 'A', @p4)",
              oMedicoConveniado.Id, vdMes, vdMes.AddDays(1), vdMes.AddMonths(-1))

        Using frm As New frmMain
            frm.MontaGraficoAtendimentos()
            Assert.Equal("3", frm.txtTotalAtendimentosGrafico.Text)
            Assert.Equal({2, 1}, frm.dtGraficoAtendimentos.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("atendimentos"))).ToArray())

            frm.cmbMesGrafico.SelectedIndex = 1
            Assert.Equal("1", frm.txtTotalAtendimentosGrafico.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlanilhaDeFechamentoFicaGuardadaParaOPrestador()
        Dim StrArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "fechamento" & oMedicoConveniado.Id & ".csv")
        IO.File.WriteAllText(StrArquivo, "servico;valor" & vbLf & "consulta;100")

        Using frm As New frmMain
            Assert.True(frm.GravaPlanilhaFechamento(StrArquivo))
        End Using
        Assert.Equal(IO.Path.GetFileName(StrArquivo), Valor("select arquivo from upload where id_prestador=@p1 and id_tipo_upload=@p2", oMedicoConveniado.Id, frmMain.IdTipoUploadPlanilhaFechamento))
    End Sub

End Class
