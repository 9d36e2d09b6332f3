''' <summary>
''' Ferramentas da biometria (leitor GrFingerX): a imagem capturada (raw), a extração do modelo
''' da digital, a identificação e a verificação contra as digitais gravadas (tabela digital), o
''' cadastro de digitais, a imagem e o log do formulário que usa o leitor.
''' </summary>
Public Class clsSiFam

#Region "Declarações"

    ''' <summary>Imagem capturada pelo leitor: tons de cinza linha a linha (img), largura, altura e resolução.</summary>
    Public Class ImagemCapturada
        Public img As Object
        Public width As Integer
        Public height As Integer
        Public res As Integer
    End Class

    Public raw As New ImagemCapturada

    Private lstLog As ListBox
    Private picImagem As PictureBox
    Private AxLeitor As AxGrFingerXLib.AxGrFingerXCtrl

    ' modelo extraído da última imagem (Nothing quando ilegível)
    Private vetTemplate As Byte()

#End Region

#Region "Inicialização"

    Public Sub New(ByVal logList As ListBox, ByVal picture As PictureBox, ByVal reader As AxGrFingerXLib.AxGrFingerXCtrl)
        lstLog = logList
        picImagem = picture
        AxLeitor = reader
    End Sub

    ''' <summary>Encerra a captura do leitor, se ele estiver no formulário informado.</summary>
    Public Sub FinalizeGrFinger(ByVal frm As Form)
        If frm.Contains(AxLeitor) Then AxLeitor.CapStopCapture(AxGrFingerXLib.AxGrFingerXCtrl.IdSensorPasta)
    End Sub

#End Region

#Region "Extração, identificação e verificação"

    ''' <summary>
    ''' Extrai o modelo da imagem em raw e o guarda: 2 qualidade alta, 1 média, 0 ruim, menor que 0 ilegível.
    ''' </summary>
    Public Function ExtractTemplate() As Integer
        Return GrFingerXLib.GrFingerX.ExtractTemplate(raw.img, raw.width, raw.height, vetTemplate)
    End Function

    ''' <summary>
    ''' Procura o modelo extraído entre as digitais da pessoa (menor de 12 anos: entre as de todas
    ''' as pessoas da matrícula). Devolve o id_digital encontrado, senão 0 ou menos; vnEscore recebe o maior escore.
    ''' </summary>
    Public Function Identify(ByRef vnEscore As Integer, ByVal vnContexto As Integer, ByVal IdPessoa As Integer, ByVal vbMenor12anos As Boolean, ByVal vsMatricula As String) As Integer
        Dim dsDigitais As DataSet
        Dim lstTemplates As New List(Of Byte())
        Dim vnPosicao As Integer

        If vbMenor12anos Then
            dsDigitais = Main._PG.DsQuery("SELECT d.id_digital, d.template FROM digital d INNER JOIN pessoas p USING (id_pessoa)" &
                                          " WHERE trim(p.matricula)=@p1 ORDER BY 1", Trim(vsMatricula))
        Else
            dsDigitais = Main._PG.DsQuery("SELECT id_digital, template FROM digital WHERE id_pessoa=@p1 ORDER BY 1", IdPessoa)
        End If
        For Each dr As DataRow In dsDigitais.Tables(0).Rows
            lstTemplates.Add(If(IsDBNull(dr(1)), Nothing, CType(dr(1), Byte())))
        Next

        vnPosicao = GrFingerXLib.GrFingerX.Identify(vetTemplate, lstTemplates, vnEscore)
        If vnPosicao < 0 Then Return vnPosicao
        Return CInt(dsDigitais.Tables(0).Rows(vnPosicao).Item(0))
    End Function

    ''' <summary>
    ''' Compara o modelo extraído com a digital gravada IdDigital: 1 é a mesma, 0 não, menor que 0 modelo inválido ou ausente.
    ''' </summary>
    Public Function Verify(ByVal pg As ClsBancoNPG, ByVal IdDigital As Integer, ByRef vnEscore As Integer) As Integer
        Dim dsDigital As DataSet = pg.DsQuery("SELECT template FROM digital WHERE id_digital=@p1", IdDigital)
        Dim vetGravado As Byte() = Nothing

        If dsDigital.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(dsDigital.Tables(0).Rows(0).Item(0)) Then
            vetGravado = CType(dsDigital.Tables(0).Rows(0).Item(0), Byte())
        End If
        Return GrFingerXLib.GrFingerX.Verify(vetTemplate, vetGravado, vnEscore)
    End Function

#End Region

#Region "Cadastro"

    ''' <summary>
    ''' Grava o modelo extraído como digital da pessoa, com login, data e hora. Devolve o novo id_digital (0 sem modelo ou com erro).
    ''' </summary>
    Public Function Enroll(ByVal vnContexto As Integer, ByVal IdPessoa As Integer, ByVal vsLogin As String) As Integer
        Dim drDigital As Npgsql.NpgsqlDataReader
        Enroll = 0
        If vetTemplate Is Nothing Then
            Exit Function
        End If

        If Not Main._PG.Conectar(True) Then
            Exit Function
        End If
        If Main._PG.Execute("insert into digital (id_pessoa, template, login, ip, dt_alteracao, hr_alteracao)" &
                            " values (@p1, @p2, @p3, @p4, current_date, @p5)", True,
                            IdPessoa, vetTemplate, vsLogin, Main._t.ObtemEnderecoIP(), DateTime.Now.ToShortTimeString) Then
            drDigital = Main._PG.DrQuery("select lastval()", True)
            If drDigital.Read() Then
                Enroll = CInt(drDigital(0))
            End If
        End If
        Main._PG.Desconectar()
    End Function

#End Region

#Region "Imagem e log"

    ''' <summary>
    ''' Mostra a última imagem capturada. vbBiometrico: a imagem tratada, com o contraste
    ''' esticado do tom mais escuro ao mais claro (as cristas realçadas). vnContexto: o contexto
    ''' do leitor (o substituto do SDK não usa contextos).
    ''' </summary>
    Public Sub PrintBiometricDisplay(ByVal vbBiometrico As Boolean, ByVal vnContexto As Integer)
        Dim vetImagem As Byte() = raw.img
        Dim vnMinimo As Integer = 0
        Dim vnMaximo As Integer = 255

        If vetImagem Is Nothing OrElse raw.width <= 0 OrElse raw.height <= 0 Then
            Exit Sub
        End If
        If vbBiometrico Then
            vnMinimo = vetImagem.Min()
            vnMaximo = Math.Max(vetImagem.Max(), vnMinimo + 1)
        End If

        Dim bmpImagem As New Bitmap(raw.width, raw.height, Imaging.PixelFormat.Format32bppArgb)
        Dim bdDados As Imaging.BitmapData = bmpImagem.LockBits(New Rectangle(0, 0, raw.width, raw.height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim vetPixels(raw.width * raw.height - 1) As Integer
        For i As Integer = 0 To vetPixels.Length - 1
            Dim vnTom As Integer = (CInt(vetImagem(i)) - vnMinimo) * 255 \ (vnMaximo - vnMinimo)
            vetPixels(i) = Color.FromArgb(vnTom, vnTom, vnTom).ToArgb()
        Next
        Runtime.InteropServices.Marshal.Copy(vetPixels, 0, bdDados.Scan0, vetPixels.Length)
        bmpImagem.UnlockBits(bdDados)

        picImagem.Image = bmpImagem
    End Sub

    ''' <summary>Acrescenta a linha ao log do leitor; vbDestaque deixa a linha selecionada.</summary>
    Public Sub WriteLog(ByVal vsTexto As String, ByVal vbDestaque As Boolean)
        lstLog.Items.Add(vsTexto)
        lstLog.TopIndex = lstLog.Items.Count - 1
        If vbDestaque Then lstLog.SelectedIndex = lstLog.Items.Count - 1
    End Sub

#End Region

End Class
