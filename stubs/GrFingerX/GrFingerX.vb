' Substituto do SDK do leitor biométrico (controle ActiveX GrFingerX), que não se tem aqui:
' extração e comparação de modelos (templates) de digitais, calculadas da própria imagem.
' O modelo guarda, numa grade de N x N células, a orientação dominante das cristas (gradientes,
' ângulo dobrado, pesada pela coerência) e, numa grade fina de M x M pontos, o tom em volta de cada
' ponto menos o tom médio da sua célula (o desenho das cristas, sem o contorno do dedo). Dois
' modelos se comparam pela correlação (cosseno) de cada parte, escore de 0 a 1000 (média das duas),
' sem procurar deslocamento ou rotação entre as imagens.
Namespace GrFingerXLib

    Public NotInheritable Class GrFingerX

        Public Const QualidadeAlta As Integer = 2
        Public Const QualidadeMedia As Integer = 1
        Public Const QualidadeRuim As Integer = 0
        Public Const ImagemIlegivel As Integer = -1
        Public Const TemplateInvalido As Integer = -2
        ' escore mínimo (0 a 1000) para dois modelos serem a mesma digital
        Public Const LimiarIdentificacao As Integer = 600

        Private Const N As Integer = 16
        Private Const M As Integer = 64
        Private Const TamanhoTemplate As Integer = 4 + 2 * N * N + M * M

        Private Sub New()
        End Sub

        ' img: tons de cinza, linha a linha (width * height bytes). Devolve a qualidade (2, 1, 0) e o
        ' modelo, ou ImagemIlegivel (sem modelo) quando nenhuma parte da imagem tem detalhe.
        Public Shared Function ExtractTemplate(img As Byte(), width As Integer, height As Integer, ByRef template As Byte()) As Integer
            template = Nothing
            If img Is Nothing OrElse width < M OrElse height < M OrElse img.Length < width * height Then Return ImagemIlegivel

            Dim vnSoma(N * N - 1), vnSoma2(N * N - 1), vnGxx(N * N - 1), vnGxy(N * N - 1), vnEnergia(N * N - 1) As Double
            Dim vnPixels(N * N - 1) As Integer
            For y As Integer = 0 To height - 1
                For x As Integer = 0 To width - 1
                    Dim c As Integer = (y * N \ height) * N + (x * N \ width)
                    Dim v As Double = img(y * width + x)
                    vnSoma(c) += v
                    vnSoma2(c) += v * v
                    vnPixels(c) += 1
                    If x > 0 AndAlso y > 0 AndAlso x < width - 1 AndAlso y < height - 1 Then
                        Dim gx As Double = CInt(img(y * width + x + 1)) - CInt(img(y * width + x - 1))
                        Dim gy As Double = CInt(img((y + 1) * width + x)) - CInt(img((y - 1) * width + x))
                        vnGxx(c) += gx * gx - gy * gy
                        vnGxy(c) += 2 * gx * gy
                        vnEnergia(c) += gx * gx + gy * gy
                    End If
                Next
            Next

            ' qualidade: parte das células com detalhe (desvio do tom >= 12) e o contraste médio delas
            Dim vnDetalhadas As Integer = 0
            Dim vnContraste As Double = 0
            For c As Integer = 0 To N * N - 1
                Dim vnMediaCelula As Double = vnSoma(c) / vnPixels(c)
                Dim vnDesvio As Double = Math.Sqrt(Math.Max(0, vnSoma2(c) / vnPixels(c) - vnMediaCelula * vnMediaCelula))
                If vnDesvio >= 12 Then
                    vnDetalhadas += 1
                    vnContraste += vnDesvio
                End If
            Next
            If vnDetalhadas = 0 Then Return ImagemIlegivel

            template = New Byte(TamanhoTemplate - 1) {}
            template(0) = AscW("G"c)
            template(1) = AscW("X"c)
            template(2) = 1
            template(3) = N
            For c As Integer = 0 To N * N - 1
                Dim vnPeso As Double = If(vnEnergia(c) > 0, 127 / vnEnergia(c), 0)
                template(4 + c) = Valor(vnGxx(c) * vnPeso)
                template(4 + N * N + c) = Valor(vnGxy(c) * vnPeso)
            Next
            ' grade fina: média 3x3 em volta do centro de cada parte, menos a média da célula
            For i As Integer = 0 To M - 1
                For j As Integer = 0 To M - 1
                    Dim py As Integer = Math.Min(Math.Max(CInt((i + 0.5) * height / M), 1), height - 2)
                    Dim px As Integer = Math.Min(Math.Max(CInt((j + 0.5) * width / M), 1), width - 2)
                    Dim vnPonto As Double = 0
                    For dy As Integer = -1 To 1
                        For dx As Integer = -1 To 1
                            vnPonto += img((py + dy) * width + px + dx)
                        Next
                    Next
                    Dim c As Integer = (i * N \ M) * N + (j * N \ M)
                    template(4 + 2 * N * N + i * M + j) = Valor(vnPonto / 9 - vnSoma(c) / vnPixels(c))
                Next
            Next

            Dim vnFracao As Double = vnDetalhadas / (N * N)
            vnContraste /= vnDetalhadas
            If vnFracao >= 0.5 AndAlso vnContraste >= 35 Then Return QualidadeAlta
            If vnFracao >= 0.25 AndAlso vnContraste >= 20 Then Return QualidadeMedia
            Return QualidadeRuim
        End Function

        ' Devolve 1 quando os modelos são da mesma digital (escore >= LimiarIdentificacao), 0 quando
        ' não, TemplateInvalido quando um deles não é modelo; escore de 0 a 1000.
        Public Shared Function Verify(template1 As Byte(), template2 As Byte(), ByRef score As Integer) As Integer
            score = 0
            If Not TemplateValido(template1) OrElse Not TemplateValido(template2) Then Return TemplateInvalido
            Dim vnEscore As Double = (Cosseno(template1, template2, 4, 2 * N * N) + Cosseno(template1, template2, 4 + 2 * N * N, M * M)) / 2
            score = CInt(Math.Max(0, 1000 * vnEscore))
            Return If(score >= LimiarIdentificacao, 1, 0)
        End Function

        ' Compara um modelo com vários: devolve a posição (a partir de 0) do mais parecido, se for a
        ' mesma digital, senão -1 (TemplateInvalido quando o modelo procurado não é modelo); score
        ' recebe o maior escore.
        Public Shared Function Identify(template As Byte(), templates As IList(Of Byte()), ByRef score As Integer) As Integer
            score = 0
            If Not TemplateValido(template) Then Return TemplateInvalido
            Dim vnMelhor As Integer = -1
            For i As Integer = 0 To templates.Count - 1
                Dim vnEscore As Integer
                If Verify(template, templates(i), vnEscore) >= 0 AndAlso vnEscore > score Then
                    score = vnEscore
                    vnMelhor = i
                End If
            Next
            Return If(score >= LimiarIdentificacao, vnMelhor, -1)
        End Function

        ' correlação (cosseno) de uma parte dos dois modelos
        Private Shared Function Cosseno(t1 As Byte(), t2 As Byte(), vnInicio As Integer, vnTamanho As Integer) As Double
            Dim vnProduto, vnNorma1, vnNorma2 As Double
            For i As Integer = vnInicio To vnInicio + vnTamanho - 1
                Dim a As Integer = CInt(t1(i)) - 128
                Dim b As Integer = CInt(t2(i)) - 128
                vnProduto += a * b
                vnNorma1 += a * a
                vnNorma2 += b * b
            Next
            If vnNorma1 = 0 OrElse vnNorma2 = 0 Then Return 0
            Return vnProduto / Math.Sqrt(vnNorma1 * vnNorma2)
        End Function

        Private Shared Function TemplateValido(t As Byte()) As Boolean
            Return t IsNot Nothing AndAlso t.Length = TamanhoTemplate AndAlso t(0) = AscW("G"c) AndAlso t(1) = AscW("X"c) AndAlso t(2) = 1 AndAlso t(3) = N
        End Function

        ' valor de -127 a 127 guardado num byte (somado 128)
        Private Shared Function Valor(v As Double) As Byte
            Return CByte(Math.Max(-127, Math.Min(127, Math.Round(v))) + 128)
        End Function
    End Class

End Namespace
