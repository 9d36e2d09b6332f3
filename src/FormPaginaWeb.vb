''' <summary>
''' Mostra uma página web ou um .htm local no controle WebView2 (Main.MostrarPaginaWeb).
''' </summary>
Public Class FormPaginaWeb

End Class
