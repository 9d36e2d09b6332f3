''' <summary>
''' Ferramentas do programa (o objeto global _t).
''' </summary>
Public Class cTools

    ''' <summary>
    ''' O item n (a partir de 1) de uma linha separada por vsSeparador; "" quando não existe.
    ''' </summary>
    Public Function ExtraiItemLista(ByVal vsLinha As String, ByVal vnItem As Integer, ByVal vsSeparador As String) As String
        If vsLinha Is Nothing Or vnItem < 1 Then Return ""
        Dim vetItens As String() = Split(vsLinha, vsSeparador)
        If vnItem > vetItens.Length Then Return ""
        Return vetItens(vnItem - 1)
    End Function

#Region "Combos"

    ''' <summary>
    ''' Preenche a combo com ComboData(coluna 0, coluna 1) de cada linha da consulta.
    ''' </summary>
    Public Sub CarregaCombo(ByVal cmbCombo As ComboBox, ByVal StrSQL As String)
        cmbCombo.Items.Clear()
        Dim ds As DataSet = _PG.DsQuery(StrSQL)
        For Each drLinha As DataRow In ds.Tables(0).Rows
            cmbCombo.Items.Add(New ComboData(CInt(drLinha(0)), CStr(drLinha(1))))
        Next
    End Sub

    ''' <summary>
    ''' Seleciona o item cujo Id é IdItem; nenhum quando não existe.
    ''' </summary>
    Public Sub PosicionaCombo(ByVal cmbCombo As ComboBox, ByVal IdItem As Integer)
        cmbCombo.SelectedIndex = -1
        For i As Integer = 0 To cmbCombo.Items.Count - 1
            If TypeOf cmbCombo.Items(i) Is ComboData AndAlso CType(cmbCombo.Items(i), ComboData).Id = IdItem Then
                cmbCombo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

#End Region

#Region "CPF e máscaras"

    ''' <summary>
    ''' Confere os dígitos verificadores do CPF, com ou sem pontos e traço.
    ''' </summary>
    Public Function ValidaCPF(ByVal vsCPF As String) As Boolean
        Dim vsNumero As String = New String(CStr(vsCPF & "").Where(Function(c) Char.IsDigit(c)).ToArray())
        If vsNumero.Length <> 11 Then Return False
        ' sequências de um só dígito (111.111.111-11) passam no cálculo mas não são CPF
        If vsNumero = New String(vsNumero(0), 11) Then Return False

        For vnDigito As Integer = 9 To 10
            Dim vnSoma As Integer = 0
            For i As Integer = 0 To vnDigito - 1
                vnSoma += Val(vsNumero(i)) * (vnDigito + 1 - i)
            Next
            Dim vnResto As Integer = (vnSoma * 10) Mod 11
            If vnResto = 10 Then vnResto = 0
            If vnResto <> Val(vsNumero(vnDigito)) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Cada # da máscara recebe o próximo caractere do texto; os demais caracteres da máscara
    ''' entram como estão. Termina quando o texto acaba: FormataString("###.###", "1234") = "123.4".
    ''' </summary>
    Public Function FormataString(ByVal vsMascara As String, ByVal vsTexto As String) As String
        Dim StrRetorno As String = ""
        Dim vnPosicao As Integer = 0
        vsTexto = vsTexto & ""
        For Each vsCaractere As Char In vsMascara
            If vnPosicao >= vsTexto.Length Then Exit For
            If vsCaractere = "#"c Then
                StrRetorno &= vsTexto(vnPosicao)
                vnPosicao += 1
            Else
                StrRetorno &= vsCaractere
            End If
        Next
        Return StrRetorno
    End Function

    ''' <summary>
    ''' Reescreve os dígitos digitados como ###.###.###-## e deixa o cursor no fim.
    ''' </summary>
    Public Sub FormataCPF(ByVal txtCPF As TextBox)
        Dim vsNumero As String = New String(txtCPF.Text.Where(Function(c) Char.IsDigit(c)).ToArray())
        txtCPF.Text = FormataString("###.###.###-##", vsNumero)
        txtCPF.SelectionStart = txtCPF.TextLength
    End Sub

#End Region

#Region "Log e rede"

    ''' <summary>
    ''' Acrescenta a linha à lista de log do formulário e mostra a última.
    ''' </summary>
    Public Sub AtualizaGridLog(ByVal lstLog As ListBox, ByVal vsTexto As String)
        lstLog.Items.Add(vsTexto)
        lstLog.TopIndex = lstLog.Items.Count - 1
        lstLog.Refresh()
    End Sub

    ''' <summary>
    ''' O endereço IPv4 desta máquina (127.0.0.1 quando não há outro).
    ''' </summary>
    Public Function ObtemEnderecoIP() As String
        Try
            For Each ipEndereco As System.Net.IPAddress In System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList
                If ipEndereco.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork AndAlso Not System.Net.IPAddress.IsLoopback(ipEndereco) Then
                    Return ipEndereco.ToString()
                End If
            Next
        Catch ex As Exception
            Console.WriteLine("Erro: " & ex.Message)
        End Try
        Return "127.0.0.1"
    End Function

#End Region

#Region "Upload da NFS-e (XML)"

    ''' <summary>
    ''' Pede ao usuário um arquivo; vnTipo 1 é o XML da NFS-e. "" quando cancelado.
    ''' </summary>
    Public Function BuscarArquivo(ByVal vnTipo As Integer) As String
        Dim Dialog As New OpenFileDialog With {
            .Title = "Selecione o arquivo.",
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        }
        If vnTipo = 1 Then
            Dialog.Title = "Selecione o XML da NFS-e."
            Dialog.Filter = "XML files (*.xml)|*.xml"
        Else
            Dialog.Filter = "Todos os arquivos (*.*)|*.*"
        End If
        If Dialog.ShowDialog() = DialogResult.OK Then Return Dialog.FileName
        Return ""
    End Function

    ''' <summary>
    ''' Confere que o arquivo é um XML bem formado e que a data de emissão da nota (DataEmissao,
    ''' dhEmi ou Competencia) é do mês/ano do atendimento. Diz o motivo quando não é.
    ''' </summary>
    Public Function ValidarXMLPaciente(ByVal StrArquivo As String, ByVal IdAtendimento As Integer, ByVal vnMes As Integer, ByVal vnAno As Integer) As Boolean
        Dim xmlDoc As XDocument
        Try
            xmlDoc = XDocument.Load(StrArquivo)
        Catch ex As Exception
            MsgBox("Arquivo informado não é um XML válido: " & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try

        Dim vsNomes As String() = {"dataemissao", "dhemi", "competencia", "dcompet"}
        Dim xData As XElement = xmlDoc.Descendants().FirstOrDefault(Function(x) vsNomes.Contains(x.Name.LocalName.ToLower()))
        If xData Is Nothing Then
            MsgBox("Data de emissão não encontrada no XML informado.", MsgBoxStyle.Exclamation)
            Return False
        End If
        Dim vdEmissao As Date
        If Not Date.TryParse(Left(Trim(xData.Value), 10), vdEmissao) Then
            MsgBox("Data de emissão inválida no XML informado: " & xData.Value, MsgBoxStyle.Exclamation)
            Return False
        End If
        If vdEmissao.Month <> vnMes Or vdEmissao.Year <> vnAno Then
            MsgBox("A NFS-e informada (" & vdEmissao.ToShortDateString & ") não é do mês " & vnMes & "/" & vnAno & " do atendimento " & IdAtendimento & ".", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Guarda o arquivo no GED (tabela upload), vinculado ao atendimento, pelo _PG.InsereArquivoBinario.
    ''' </summary>
    Public Function GravarUpload(ByVal vnModo As Integer, ByVal StrArquivo As String, ByVal IdTipoUpload As Integer, ByVal IdAtendimento As Integer, ByVal vnMes As Integer, ByVal vnAno As Integer) As Boolean
        If _PG.InsereArquivoBinario(IdGlo_Medico, IdTipoUpload, IdAtendimento, StrArquivo, vnModo, Nothing, _u.Login, ObtemEnderecoIP(), Date.Now.ToShortDateString, Date.Now.ToShortTimeString, "A", "") Then
            Return True
        End If
        MsgBox("Não foi possível gravar o arquivo (" & vnMes & "/" & vnAno & "): " & _PG.UltimoErro, MsgBoxStyle.Exclamation)
        Return False
    End Function

#End Region

End Class
