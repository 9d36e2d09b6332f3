''' <summary>
''' Utilidades do programa (o objeto global _util): programas externos e o log local.
''' </summary>
Public Class ClsUtil

    ''' <summary>
    ''' O arquivo de log local do dia, na pasta do programa.
    ''' </summary>
    Public ReadOnly Property ArquivoLog As String
        Get
            Return vsGlo_AppPath & "Solsalia_" & Format(Now, "yyyyMMdd") & ".log"
        End Get
    End Property

    ''' <summary>
    ''' Inicia o programa da pasta do programa (vsGlo_AppPath). Quando falta e há endereço,
    ''' baixa-o antes (vbBaixaSeFaltar). vsTitulo nomeia o programa nas mensagens.
    ''' </summary>
    Public Function ExecutaShell(ByVal vsPrograma As String, ByVal vsTitulo As String, ByVal vsParametros As String,
                                 ByVal vEstilo As AppWinStyle, ByVal vsEnderecoDownload As String, ByVal vbBaixaSeFaltar As Boolean) As Boolean
        Dim StrArquivo As String = vsGlo_AppPath & vsPrograma
        Try
            If Not IO.File.Exists(StrArquivo) Then
                If Not vbBaixaSeFaltar Or vsEnderecoDownload = "" Then
                    MsgBox(vsTitulo & " não encontrado em " & StrArquivo & ".", MsgBoxStyle.Exclamation)
                    Return False
                End If
                Cursor.Current = Cursors.WaitCursor
                Using wcDownload As New System.Net.WebClient
                    wcDownload.DownloadFile(vsEnderecoDownload, StrArquivo)
                End Using
                Cursor.Current = Cursors.Default
            End If

            Dim psInfo As New ProcessStartInfo(StrArquivo, vsParametros) With {.UseShellExecute = False}
            Select Case vEstilo
                Case AppWinStyle.Hide : psInfo.WindowStyle = ProcessWindowStyle.Hidden
                Case AppWinStyle.MinimizedFocus, AppWinStyle.MinimizedNoFocus : psInfo.WindowStyle = ProcessWindowStyle.Minimized
                Case AppWinStyle.MaximizedFocus : psInfo.WindowStyle = ProcessWindowStyle.Maximized
                Case Else : psInfo.WindowStyle = ProcessWindowStyle.Normal
            End Select
            Process.Start(psInfo)
            Return True
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Não foi possível executar " & vsTitulo & ": " & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Acrescenta uma linha ao log local: data e hora; matrícula; prestador; texto.
    ''' </summary>
    Public Sub Log_Gravar2(ByVal vsTexto As String, ByVal vsMatricula As String, ByVal IdPrestador As String)
        Try
            IO.File.AppendAllText(ArquivoLog, Format(Now, "dd/MM/yyyy HH:mm:ss") & ";" & vsMatricula & ";" & IdPrestador & ";" & vsTexto & vbCrLf)
        Catch ex As Exception
            Console.WriteLine("Erro ao gravar log local: " & ex.Message)
        End Try
    End Sub

End Class
