Public Class formSplash

    ' Método para criar um retângulo com bordas arredondadas

    Private Function RoundedRectangle(ByVal rect As RectangleF, ByVal diam As Single) As Drawing2D.GraphicsPath
        ' Each corner is a quarter arc of a diam-by-diam box, so the corner radius is diam/2 and
        ' diam must not exceed the rectangle's width or height.
        Dim path As New Drawing2D.GraphicsPath()

        ' Canto superior esquerdo
        path.AddArc(rect.Left, rect.Top, diam, diam, 180, 90)

        ' Canto superior direito
        path.AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)

        ' Canto inferior direito
        path.AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)

        ' Canto inferior esquerdo
        path.AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)

        ' AddArc joins consecutive arcs with straight edges, and closing adds the left edge.
        path.CloseFigure()

        Return path
    End Function

    ''' <summary>
    ''' The region uses the client size at load time, so a later resize keeps the old outline.
    ''' </summary>
    Private Sub formSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Define o estilo da borda do formulário para nenhum
        Me.FormBorderStyle = FormBorderStyle.None

        ' Define a região do formulário com bordas arredondadas

        Me.Region = New Region(RoundedRectangle(Me.ClientRectangle, 50))

    End Sub

    ' Método para resgatar a imagem original e clarear as cores
    Private Function EsmaecerParaRosaClaro(imagemOriginal As Bitmap) As Bitmap
        ' Cria uma nova imagem com as mesmas dimensões
        Dim novaImagem As New Bitmap(imagemOriginal.Width, imagemOriginal.Height)

        Dim rosaClaro As Color = Color.FromArgb(255, 255, 182, 193) ' Rosa Claro com Opacidade

        ' Itera sobre cada pixel da imagem original
        For x As Integer = 0 To imagemOriginal.Width - 1
            ' Integer division floors the average, so black becomes (127, 91, 96).
            For y As Integer = 0 To imagemOriginal.Height - 1
                ' Obtém o pixel original
                Dim pixelOriginal As Color = imagemOriginal.GetPixel(x, y)

                ' Calcula a média ponderada entre a cor original e o rosa claro
                Dim novaCorR As Integer = Math.Min((CInt(pixelOriginal.R) + rosaClaro.R) \ 2, 255)
                Dim novaCorG As Integer = Math.Min((CInt(pixelOriginal.G) + rosaClaro.G) \ 2, 255)
                ' The sum is at most 510, so Math.Min never lowers a value. Source alpha is
                ' dropped, so every output pixel is opaque.
                Dim novaCorB As Integer = Math.Min((CInt(pixelOriginal.B) + rosaClaro.B) \ 2, 255)

                ' Define o novo pixel
                novaImagem.SetPixel(x, y, Color.FromArgb(novaCorR, novaCorG, novaCorB))
            Next
        Next

        Return novaImagem
    End Function


End Class
