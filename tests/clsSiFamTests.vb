''' <summary>
''' Tests clsSiFam against synthetic fingerprints, using a fresh database and a reader control for
''' each test. Captura draws a 256×256 image and copies its red channel, as grey levels at 500 dpi,
''' into siFam.raw. Each test therefore calls Captura, then ExtractTemplate, before Enroll, Identify
''' or Verify. A second capture of the same drawing is identified at or above the threshold. A child
''' under 12 sharing the matrícula is matched only when that flag is True. Diagonal lines score
''' below the threshold and Verify gives 0. A blank image gives a negative quality and the ellipses
''' give 2.
''' </summary>
Public Class clsSiFamTests

    Private ReadOnly picDigital As New PictureBox
    Private ReadOnly siFam As clsSiFam

    Public Sub New()
        BancoTeste.Prepara()
        Main._t = New cTools
        siFam = New clsSiFam(New ListBox, picDigital, New AxGrFingerXLib.AxGrFingerXCtrl)
    End Sub

    ' "Captura" uma imagem desenhada: cristas em elipses concêntricas (vbCristas), linhas
    ' diagonais (outro dedo) ou nada (em branco). Passa os tons de cinza para raw.
    Private Sub Captura(ByVal vsDesenho As String)
        Using bmp As New Bitmap(256, 256), g As Graphics = Graphics.FromImage(bmp), pen As New Pen(Color.Black, 4)
            g.Clear(Color.White)
            If vsDesenho = "cristas" Then
                For r As Integer = 6 To 200 Step 10
                    g.DrawEllipse(pen, 110 - r, 140 - r * 1.3F, 2 * r, 2.6F * r)
                Next
            ElseIf vsDesenho = "diagonais" Then
                For x As Integer = -256 To 256 Step 9
                    g.DrawLine(pen, x, 0, x + 256, 256)
                Next
            End If
            Dim vetImagem(256 * 256 - 1) As Byte
            For y As Integer = 0 To 255
                For x As Integer = 0 To 255
                    vetImagem(y * 256 + x) = bmp.GetPixel(x, y).R
                Next
            Next
            siFam.raw.img = vetImagem
            siFam.raw.width = 256
            siFam.raw.height = 256
            siFam.raw.res = 500
        End Using
    End Sub

    Private Function NovaPessoa(ByVal vsMatricula As String, ByVal dtNascimento As Date) As Integer
        Return CInt(Valor("insert into pessoas (matricula, nome, dt_nascimento) values (@p1, 'Pessoa ' || @p1, @p2) returning id_pessoa", vsMatricula, dtNascimento))
    End Function

    <Fact>
    Public Sub CadastraEIdentificaAMesmaDigitalInclusiveParaOMenorDaMatricula()
        Dim vsMatricula As String = "m" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim IdTitular As Integer = NovaPessoa(vsMatricula, #1/1/1980#)
        Dim IdFilho As Integer = NovaPessoa(vsMatricula, Date.Today.AddYears(-5))
        Dim vnEscore As Integer

        Captura("cristas")
        siFam.ExtractTemplate()
        Dim IdDigital As Integer = siFam.Enroll(1, IdTitular, "operador1")
        Assert.True(IdDigital > 0)
        Assert.Equal("operador1", CStr(Valor("select login from digital where id_digital=@p1 and id_pessoa=@p2 and dt_alteracao=current_date", IdDigital, IdTitular)))

        ' nova captura da mesma digital
        Captura("cristas")
        siFam.ExtractTemplate()
        Assert.Equal(IdDigital, siFam.Identify(vnEscore, 1, IdTitular, False, vsMatricula))
        Assert.True(vnEscore >= GrFingerXLib.GrFingerX.LimiarIdentificacao)
        ' o filho não tem digital própria: só a matrícula (menor de 12 anos) o identifica
        Assert.True(siFam.Identify(vnEscore, 1, IdFilho, False, vsMatricula) <= 0)
        Assert.Equal(IdDigital, siFam.Identify(vnEscore, 1, IdFilho, True, vsMatricula))
        Assert.Equal(1, siFam.Verify(Main._PG, IdDigital, vnEscore))
        siFam.PrintBiometricDisplay(True, -1)
        Assert.Equal(256, picDigital.Image.Width)
    End Sub

    <Fact>
    Public Sub DigitalDeOutroDedoNaoEIdentificada()
        Dim IdPessoa As Integer = NovaPessoa("m" & Guid.NewGuid().ToString("N").Substring(0, 12), #1/1/1980#)
        Dim vnEscore As Integer

        Captura("cristas")
        siFam.ExtractTemplate()
        Dim IdDigital As Integer = siFam.Enroll(1, IdPessoa, "operador1")

        Captura("diagonais")
        Assert.True(siFam.ExtractTemplate() >= 0)
        Assert.True(siFam.Identify(vnEscore, 1, IdPessoa, False, "") <= 0)
        Assert.True(vnEscore < GrFingerXLib.GrFingerX.LimiarIdentificacao)
        Assert.Equal(0, siFam.Verify(Main._PG, IdDigital, vnEscore))
    End Sub

    <Fact>
    Public Sub QualidadeDaImagemEmBrancoEDaDetalhada()
        Captura("")
        Assert.True(siFam.ExtractTemplate() < 0)
        Captura("cristas")
        Assert.Equal(2, siFam.ExtractTemplate())
    End Sub

End Class
