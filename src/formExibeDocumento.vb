' Shows a document image in a picture box, taken from ImageByte or, when that is Nothing, from the
' file path in ArquivoTexto; the caller sets one of these before the form loads. On load, bytes
' starting with the PDF signature are refused, and any other image is shown with the form sized
' and centred to fit the primary screen. The image can be rotated in place, printed, and is
' disposed when the form closes.
Imports System.IO
Imports System.Drawing.Printing

Public Class formExibeDocumento
    Public ImageByte As Byte() = Nothing
    Public ArquivoTexto As String = ""
    Private CargasIniciais As Boolean

    Private Sub formExibeDocumento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

            If Not IsNothing(ImageByte) Then
                Dim ms As New MemoryStream(ImageByte)
                Dim extensao = ""

                ' The first four bytes are read as characters to match the PDF header; an array
                ' shorter than four bytes throws, which the Catch turns into a hidden picture box
                ' and a message.
                extensao = Chr(ImageByte(0)) & Chr(ImageByte(1)) & Chr(ImageByte(2)) & Chr(ImageByte(3))

                If extensao = "%PDF" Then
                    MsgBox("PDF encontrado! Exibição não permitida neste formulário.")
                Else
                    picDocumento.Image = Image.FromStream(ms)

                    ' An image smaller than the screen sizes the form exactly; otherwise the
                    ' height is capped at screen height minus 20, so a 3000-pixel-tall image on a
                    ' 1080-pixel screen gives 1060.
                    If Image.FromStream(ms).Width < Screen.PrimaryScreen.Bounds.Width And Image.FromStream(ms).Height < Screen.PrimaryScreen.Bounds.Height Then
                        Me.Width = Image.FromStream(ms).Width
                        Me.Height = Image.FromStream(ms).Height
                    Else
                        Me.Width = Image.FromStream(ms).Width
                        Me.Height = Math.Min(Image.FromStream(ms).Height, Screen.PrimaryScreen.Bounds.Height - 20)
                    End If
                    ' Centred again for the new size.
                    Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
                    Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

                    ' A wider image pins the form 10 pixels from the left with width screen minus
                    ' 20, leaving 10 pixels each side.
                    If Image.FromStream(ms).Width > Screen.PrimaryScreen.Bounds.Width Then
                        Me.Left = 10
                        Me.Width = Screen.PrimaryScreen.Bounds.Width - 20
                    End If
                End If
            Else
                picDocumento.Image = Image.FromFile(ArquivoTexto)
            End If
        Catch ex As Exception
            picDocumento.Visible = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub formExibeDocumento_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        picDocumento.Width = Me.Width - 40
        picDocumento.Height = Me.Height - 60
        picDocumento.Refresh()
    End Sub

    Private Sub btnRotacionar_Click(sender As Object, e As EventArgs) Handles btnRotacionar.Click
        If picDocumento.Image Is Nothing Then Exit Sub
        ' RotateFlip changes the shown image itself, so a later print uses the rotated
        ' orientation.
        picDocumento.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        picDocumento.Refresh()
    End Sub

    Private Sub formExibeDocumento_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Image.FromFile keeps the file locked until the image is disposed.
        If picDocumento.Image IsNot Nothing Then picDocumento.Image.Dispose()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        If picDocumento.Image IsNot Nothing Then
            ' DrawImage with a rectangle scales the image to fill the margins, without keeping its
            ' aspect ratio.
            e.Graphics.DrawImage(picDocumento.Image, e.MarginBounds)
        End If
    End Sub
End Class
