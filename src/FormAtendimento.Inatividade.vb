' Runs a periodic timer on the attendance form that can shut the application down after a period
' of inactivity for provider users, refreshes the supervisor panel about once a minute, and blinks
' the alert button while alert text is pending. It also opens a physiotherapy session report for
' the selected doctor. The timer's ticks share the flags and timestamps that arm, cancel and
' complete the shutdown.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Windows.Forms
Imports Npgsql
Imports System.IO


Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form


    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick


        ' Once the flag is set and not cleared, the next tick disconnects and terminates the
        ' process at once.
        If vbEncerrar = True Then
            Call _PG.Desconectar()
            End
        End If

        'identificando se é usuario de menu prestador
        If _u.IdPrestador > 0 Then
            If oMedicoConveniado Is Nothing Then Exit Sub

            If oMedicoConveniado.Expirar > 0 Then

                vtTempoConexao = Now.Subtract(vdInicioConexao)
                Dim nPosicaoMouse As Long = System.Windows.Forms.Control.MousePosition.X

                ' Expirar is compared in minutes, and only the mouse X position is checked; for
                ' example, Expirar 30 with 31 minutes elapsed and an unchanged X arms shutdown.
                If vtTempoConexao.TotalMinutes > oMedicoConveniado.Expirar And vnPosicaoMouse = nPosicaoMouse Then

                    ' Lengthens the wait so the user has time to answer before the tick that ends
                    ' the application.
                    Timer1.Interval = 100000

                    vbEncerrar = True
                    If _PG.Conectar(True) Then
                        _s.Ocorrencias("alerta", "638", "formAtendimento", "Timer1", "Aplicação encerrada automaticamente." + vtTempoConexao.TotalSeconds.ToString("0.00") + "s", True, True, True, False, 0, "")
                        _PG.Desconectar()

                        If MsgBox("O aplicativo está sem atividade a " + vtTempoConexao.TotalMinutes.ToString("0.00") + "min. e irá se encerrar automaticamente em aproximadamente 60s, deseja abortar a finalização ? ", MsgBoxStyle.YesNo, "Auto Encerramento Ativado") = MsgBoxResult.Yes Then
                            If _PG.Conectar(True) Then
                                'grava log de cancelamento do encerramento automatico
                                _s.Ocorrencias("alerta", "640", "formAtendimento", "Timer1", "Encerramento automatico cancelado-" + vtTempoConexao.TotalSeconds.ToString("0.00") + "s", True, True, True, False, 0, "")
                                _PG.Desconectar()
                            Else
                                ' If the cancellation can't be logged, the flag stays set and the
                                ' shutdown still happens.
                                Exit Sub
                            End If
                            vbEncerrar = False
                            Timer1.Interval = 10000
                        End If

                    Else
                        ' Without a connection no prompt is shown, so the next tick ends the
                        ' application.
                        Exit Sub
                    End If

                End If


            End If
        End If

        'cada minuto atualiza painel do supervisor
        vdTempoVerificacaoF = Now
        vtTempoConexao = vdTempoVerificacaoF.Subtract(vdTempoVerificacaoI)

        If vtTempoConexao.TotalMinutes > 1 Then
            ' Disabling the timer keeps ticks from re-entering while the supervisor update runs.
            Timer1.Enabled = False
            _s.Controle_Manager("")
            Timer1.Enabled = True
            vdTempoVerificacaoI = Now

        End If

        ' Toggling visibility on each tick makes the button blink as long as any alert text
        ' remains.
        If Not AlertaTotal = "" Then
            If BtnAlerta.Visible Then
                BtnAlerta.Visible = False
            Else
                BtnAlerta.Visible = True
            End If

        End If
    End Sub

    Private Sub btnConsultarSessoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultarSessoes.Click
        If IdGlo_Medico = 0 Then
            MsgBox("Selecione um médico ")
            cmbMedico.Focus()
        Else
            ' The temp HTML page is only shown when the report call returns True.
            If RelatorioFisioterapiasRealizadasPaciente(_Pessoa.Id, IdGlo_Medico, cmbMedico.SelectedItem.ToString, CmbMatricula.Text, vsFiltro, vsFiltroTexto) Then
                MostrarPaginaWeb(Path.GetTempPath & "FisioterapiaPaciente.htm", 0, "Solsalia Fisioterapias", 0, 0)
            End If

        End If
    End Sub


End Class
