''' <summary>
''' The button hands URL to Process.Start; set URL before the form loads, since an empty URL hides
''' the button. On load the form is centred horizontally and placed one third down the primary
''' screen.
''' </summary>
Public Class FormExibirMensagem
    Public URL As String

    Private Sub btnFuncao_Click(sender As Object, e As EventArgs) Handles btnFuncao.Click
        If URL <> "" Then
            System.Diagnostics.Process.Start(URL)
        End If
    End Sub

    Private Sub FormExibirMensagem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If URL = "" Then
            btnFuncao.Visible = False
        End If
        'CENTRALIZAR NA TELA
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 3
    End Sub
End Class
