Imports System.IO
Imports GrFingerXLib
Imports System.Net
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.Management
Imports System.Security.Policy

Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Function ValidaInsereImagem(imagem As Byte(), id_tipo_upload As Integer, login As String, ip As String, alteracao As String, hora As String, id As Integer) As Boolean
        Try
            ValidaInsereImagem = False
            ' An empty array returns False without calling the helper or logging; a Nothing array
            ' throws, and the Catch returns False.
            If imagem.Length > 0 Then
                If _PG.InsereArquivoBinario(0, id_tipo_upload, id, "", 0, imagem, login, ip, alteracao, hora, "A", id) = True Then
                    ValidaInsereImagem = True
                Else
                    ' Only a helper failure reaches this warning, which records the helper's last
                    ' error, the id and the upload type.
                    _s.Ocorrencias("alerta", "ValidaInsereImagem", Application.ProductName, "converteUploads", _PG.UltimoErro & "-" & id & "-" & id_tipo_upload, False, True, False, False, 0, "")
                End If
            End If
        Catch ex As Exception
            ' Exceptions go only to the console, not to the warning log.
            Console.WriteLine("Erro: " & ex.Message)
            ValidaInsereImagem = False
        End Try
    End Function
    Function CapturarImagem(url As String) As System.Drawing.Image

        Try

            ' Criar a solicitação para obter a imagem
            Dim request As WebRequest = WebRequest.Create(url)

            ' Obter a resposta
            Using response As WebResponse = request.GetResponse()

                ' Obter o stream de resposta
                Using stream As Stream = response.GetResponseStream()

                    ' Ler a imagem no objeto Image do GDI+, de uma cópia em memória: o GDI+ lê do stream
                    ' enquanto a imagem existir, e o da resposta se fecha aqui
                    Dim ms As New MemoryStream
                    stream.CopyTo(ms)
                    Return System.Drawing.Image.FromStream(ms)
                End Using
            End Using

        Catch ex As Exception
            ' Lidar com exceções
            Console.WriteLine("Erro: " & ex.Message)
            ' A bad address, network error or non-image data all yield Nothing, so callers must
            ' check.
            Return Nothing
        End Try
    End Function


    Private Sub GráficosDeAtendimentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GráficosDeAtendimentosToolStripMenuItem.Click
        panGrafico.Visible = True
        MontaGraficoAtendimentos()
    End Sub
End Class
