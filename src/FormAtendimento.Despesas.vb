' Imports expense lines from a file the user picks into the services grid, and keeps that grid
' editable from the keyboard. The import button picks one of two parsers from
' oMedicoConveniado.Modo. Mode 1 reads semicolon-separated lines keyed by id_servico, and mode 3
' reads one procedure-chapter code per line. Both look each key up in the servico table, copy
' every match into the service fields and call InserirItemGrid once per match. Deleting a grid row
' keeps _Atendimento's row count and running total in step with the grid.
Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form

#Region "Variaveis de CLASSE"

#End Region

    Private Sub BtnImportarDespesas_Click(sender As System.Object, e As System.EventArgs) Handles BtnImportarDespesas.Click
        Dim oTools As New cTools
        ' Only modes 1 and 3 go on; any other configured mode stops here with a notice.
        If oMedicoConveniado.Modo <> 1 And oMedicoConveniado.Modo <> 3 Then '1 importação a partir de txt separado por ; e 3 CSV
            MsgBox("Funcionalidade não disponível para a configuração atual.")
            Exit Sub
        End If

        Dim Dialog As New OpenFileDialog With {
            .Title = "Selecione o arquivo de despesas para importação."
        }
        Dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dialog.Filter = "XML/TXT/CSV files (*.xml, *.txt, *.CSV)|*.xml; *.txt; *.CSV"
        Dialog.FilterIndex = 2
        If Dialog.ShowDialog() = DialogResult.OK Then
            StrArquivoDespesasHospitalares = Dialog.FileName
        Else
            Exit Sub
        End If
        ' Nothing compares equal to "" in VB, so this also ends the import when the dialog gave no file.
        If StrArquivoDespesasHospitalares = "" Then Exit Sub
        ' The type comes from the last three characters, case-insensitively: "Despesas.csv" yields
        ' "CSV" and passes, while "notas.pdf" yields "PDF" and is refused.
        If (UCase(StrArquivoDespesasHospitalares.Substring(StrArquivoDespesasHospitalares.Length - 3, 3))) <> "XML" And (UCase(StrArquivoDespesasHospitalares.Substring(StrArquivoDespesasHospitalares.Length - 3, 3))) <> "TXT" And (UCase(StrArquivoDespesasHospitalares.Substring(StrArquivoDespesasHospitalares.Length - 3, 3))) <> "CSV" Then
            MsgBox("Documento anexado deve ser tipo XML ou TXT ou CSV.")
            Exit Sub
        End If

        If oMedicoConveniado.Modo = 1 Then 'IMPORTAÇÃO TXT separado por ;
            Dim StreamReader As IO.StreamReader
            Dim strlinha As String = ""
            Dim strColuna1, strColuna2, strColuna3 As String
            If IO.File.Exists(StrArquivoDespesasHospitalares) Then
                StreamReader = New IO.StreamReader(StrArquivoDespesasHospitalares)
                Try
                    ' The first line is read and dropped before the loop, so it is treated as a
                    ' header and never looked up.
                    strlinha = StreamReader.ReadLine
                    Do Until StreamReader.EndOfStream = True
                        strlinha = StreamReader.ReadLine
                        strColuna1 = oTools.ExtraiItemLista(strlinha, 1, ";")
                        strColuna2 = oTools.ExtraiItemLista(strlinha, 2, ";")
                        strColuna3 = oTools.ExtraiItemLista(strlinha, 3, ";")
                        ' An empty first column ends the whole import, not just that line. Exit
                        ' Try still runs Finally, so the reader is closed, and control reaches the
                        ' closing message at the end of the method.
                        If strColuna1 = "" Then Exit Try
                        ' Single quotes in the code are doubled before it goes into the SQL
                        ' literal, so O'X becomes O''X.
                        ds = _PG.DsQuery("select id_servico,to_ascii(descricao ,'LATIN1') as descricao, valor, cbhpm_capitulo from servico where id_servico='" & Replace(strColuna1, "'", "''") & "'")
                        If ds.Tables(0).Rows.Count() > 0 Then
                            Dim vnlinhas As Integer = ds.Tables(0).Rows.Count() - 1
                            ' For each matching row the fields are filled in this order and then
                            ' InserirItemGrid is called, giving one call per row.
                            For X As Integer = 0 To vnlinhas
                                idServicoInformado = ds.Tables(0).Rows(X).Item("id_servico").ToString
                                TxtServico.Text = ds.Tables(0).Rows(X).Item("descricao").ToString
                                MskValorServico.Text = 0
                                MskValorServico.Text = ds.Tables(0).Rows(X).Item("valor").ToString
                                TxtCBHPM_auxiliar.Text = ds.Tables(0).Rows(X).Item("cbhpm_capitulo").ToString
                                InserirItemGrid()
                            Next
                        Else
                            ' A code with no match is reported with its whole line, and the loop
                            ' goes on.
                            MsgBox("Despesas não localizada, detalhe:" & strlinha)
                        End If
                    Loop
                    ' Leaving here skips the closing message at the end of the method, while
                    ' Finally still closes the reader.
                    Exit Sub
                Catch ex As Exception
                    ' Any error is logged, and control then falls through to the closing message
                    ' at the end of the method.
                    _s.Ocorrencias("erro", "ImportarDespesas", "DisparaMens", "FormAtendimento", Err.Description & " - N." & Err.Number, True, True, True, False, _Pessoa.Id, "")
                Finally
                    StreamReader.Close()
                End Try
            Else
                MsgBox("Arquivo " & StrArquivoDespesasHospitalares & " não encontrado.")
            End If
        Else 'IMPORTAÇÃO PARA  "cbhmp"
            ' Mode 3 takes this path. Each line is a single procedure-table code.
            Dim StreamReader As IO.StreamReader
            Dim strlinha As String = ""
            Dim nlinha As Integer

            If IO.File.Exists(StrArquivoDespesasHospitalares) Then
                StreamReader = New IO.StreamReader(StrArquivoDespesasHospitalares)
                Try
                    ' nlinha counts the lines read, so only an empty first line is fatal; later
                    ' empty lines are skipped by the Val test.
                    nlinha = 0
                    Do Until StreamReader.EndOfStream = True
                        strlinha = StreamReader.ReadLine
                        Dim vValor As String
                        vValor = strlinha
                        nlinha = nlinha + 1
                        If vValor = "" And nlinha = 1 Then
                            MsgBox("Linha 1 está vazia. Processamento Encerrado.") : Exit Try
                        End If

                        ' Val reads the leading number, so "31005" goes on, while "" or "abc" give
                        ' 0 and the line is skipped without a notice.
                        If Val(vValor) > 0 Then
                            ' Here the key is matched against cbhpm_capitulo rather than
                            ' id_servico, and a code with no match is ignored silently.
                            ds = _PG.DsQuery("select id_servico,to_ascii(descricao ,'LATIN1') as descricao, valor, cbhpm_capitulo from servico where cbhpm_capitulo='" & Replace(vValor, "'", "''") & "'")
                            If ds.Tables(0).Rows.Count() > 0 Then
                                Dim vnlinhas As Integer = ds.Tables(0).Rows.Count() - 1
                                For X As Integer = 0 To vnlinhas
                                    idServicoInformado = ds.Tables(0).Rows(X).Item("id_servico").ToString
                                    TxtServico.Text = ds.Tables(0).Rows(X).Item("descricao").ToString
                                    MskValorServico.Text = 0
                                    MskValorServico.Text = ds.Tables(0).Rows(X).Item("valor").ToString
                                    TxtCBHPM_auxiliar.Text = ds.Tables(0).Rows(X).Item("cbhpm_capitulo").ToString
                                    InserirItemGrid()
                                Next
                            End If
                        End If
                    Loop
                    ' Mode 3 shows its own end message and exits, so the closing message below
                    ' appears only after an early stop, a caught error or a missing file.
                    MsgBox("Fim de importação.")
                    Exit Sub
                Catch ex As Exception
                    _s.Ocorrencias("erro", "ImportarDespesas", "DisparaMens", "FormAtendimento", Err.Description & " - N." & Err.Number, True, True, True, False, _Pessoa.Id, "")
                Finally
                    StreamReader.Close()
                End Try
            End If
        End If

        ' Reached after an early stop or a caught error in either mode, or when the file is
        ' missing in mode 3.
        MsgBox("Fim da importação de dados")
    End Sub

#Region " DrgServicosAtendimento_KeyDown "

    Private Sub DrgServicosAtendimento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DrgServicosAtendimento.KeyDown
        Dim nkeycode As Int16 = e.KeyCode

        ' Any key pressed in the grid re-enables service entry, not only Delete.
        TxtServico.Enabled = True
        BtnPesquisarServico.Enabled = True

        If nkeycode = Keys.Delete Then
            If DrgServicosAtendimento.Rows.Count = 0 Then Exit Sub
            ' Only rows with a positive id in the first cell can be deleted; Delete on any other
            ' row does nothing.
            If DrgServicosAtendimento.CurrentRow.Cells(0).Value > 0 Then

                If BolConsulta Then
                    MsgBox("Função Consulta Atendimento não permite excluir lançamentos.")
                    Exit Sub
                End If
                ' A non-empty fifth cell marks an upload tied to the row, so the user must confirm
                ' twice.
                If DrgServicosAtendimento.CurrentRow.Cells(4).Value <> "" Then
                    If MsgBox("Atendimento possui Upload vinculado, ao excluir será necessário realizar novamente o Upload, deseja prosseguir ?", vbYesNo) = vbNo Then Exit Sub
                End If

                If MsgBox("Deseja realmente excluir o item selecionado ?", vbYesNo) = vbYes Then
                    _Atendimento.vnContaServicosGrid -= 1
                    ' The row's value at column index 3 comes off the running total before the row
                    ' is removed: a total of 150 with a row worth 50 leaves 100.
                    _Atendimento.vnTotalServicosGrid -= DrgServicosAtendimento.CurrentRow.Cells(3).Value
                    mskTotal.Text = _Atendimento.TotalAtendimento
                    DrgServicosAtendimento.Rows.Remove(DrgServicosAtendimento.CurrentRow)
                    ' With BolGravacao set, TotalizaGrid is run over the remaining rows on column
                    ' 3 and the total display is refreshed again.
                    If BolGravacao Then
                        _Atendimento.TotalizaGrid(DrgServicosAtendimento, 3)
                        mskTotal.Text = _Atendimento.TotalAtendimento
                    End If
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Counts the rows whose first cell equals IdItem and returns that count only when it is above
    ''' one. Three matches return 3, while one match or none return 0, so any nonzero result means a
    ''' duplicate.
    ''' </summary>
    Private Function ProcuraItemRepetidoNoGrid(ByVal Grid As DataGridView, ByVal IdItem As Integer) As Integer

        Dim i As Integer = 0
        Dim x As Integer = 0
        Dim RetorNumero As Integer = 0

        For i = 0 To Grid.Rows.Count - 1
            If Grid.Rows(i).Cells(0).Value = IdItem Then
                'column1=codigo_item
                x = x + 1
            End If
        Next
        If x > 1 Then
            RetorNumero = x
        End If

        Return RetorNumero

    End Function

    Private Sub rtbApoio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbApoio.KeyPress

        ' Every typed character is replaced with the null character, which keeps keystrokes from
        ' adding text to the box.
        e.KeyChar = Nothing

    End Sub

End Class
