''' <summary>
''' Mostra uma página web ou um .htm local no controle WebView2 (Main.MostrarPaginaWeb).
''' </summary>
Public Class FormPaginaWeb

    ' No Mono o WebView2 não desenha: ao pintar chama BeginPaint do user32, que lá não existe, e o programa cai.
    ' Ali o controle fica oculto e a janela mostra só o título.
    Private Sub FormPaginaWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Type.GetType("Mono.Runtime") IsNot Nothing Then WebView21.Visible = False
    End Sub

End Class
