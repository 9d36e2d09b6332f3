Imports System.Drawing.Printing

Public Class FormVisualizadorDocumentos

    ''' <summary>
    ''' Path or address of the image, which must be set before the form loads because the Load
    ''' handler reads it and the browser button passes it on.
    ''' </summary>
    Public StrImagem As String
    Public ByteImagem As Byte()

    Private Sub FormVisualizadorDocumentos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If the image cannot be loaded, the error message is shown and the form closes.
            picImagem.Load(StrImagem)
            picImagem.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub picImagem_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImagem.MouseWheel
        If e.Delta <> 0 Then
            If e.Delta > 0 Then
                ' Zoom limits are checked before resizing, so one step can take the width slightly
                ' past 2000 or below 700.
                If picImagem.Width > 2000 Then Exit Sub
            Else
                If picImagem.Width < 700 Then Exit Sub
            End If
            ' Each step scales by Delta/1000; a 1000-pixel-wide picture with Delta 120 grows by
            ' 120 pixels.
            picImagem.Width += CInt(picImagem.Width * e.Delta / 1000)
            picImagem.Height += CInt(picImagem.Height * e.Delta / 1000)
        End If
    End Sub

    Private Sub btnRotacionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotacionar.Click
        ' The rotation changes the Image itself, so later printing uses the rotated image.
        picImagem.Image.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
        picImagem.Refresh()
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The image is drawn from the page's top-left corner at its own size.
        e.Graphics.DrawImage(picImagem.Image, 0, 0)
    End Sub

    Private Sub BtnBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowser.Click
        AbreEndereco(StrImagem)
    End Sub

    Private Sub FormVisualizadorDocumentos_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The form size follows the picture, with 40 and 60 pixels of margin.
        Me.Width = picImagem.Width + 40
        Me.Height = picImagem.Height + 60
    End Sub
End Class
