' Substituto do SDK do leitor biométrico (controle ActiveX GrFingerX), que não se tem aqui.
' O "leitor" é uma pasta: cada imagem (png, jpg, bmp) nova que aparece nela durante a captura é uma
' digital lida. A pasta vem da variável de ambiente SOLSALIA_LEITOR_PASTA, senão da chave
' PastaLeitorBiometrico do appSettings do programa, senão é a pasta "leitor" ao lado do programa
' (caminho relativo conta a partir da pasta do programa).
Namespace AxGrFingerXLib

#Region "Argumentos dos eventos"
    Public Class _IGrFingerXCtrlEvents_SensorPlugEvent
        Public idSensor As String
        Public Sub New(idSensor As String)
            Me.idSensor = idSensor
        End Sub
    End Class

    Public Class _IGrFingerXCtrlEvents_SensorUnplugEvent
        Public idSensor As String
        Public Sub New(idSensor As String)
            Me.idSensor = idSensor
        End Sub
    End Class

    Public Class _IGrFingerXCtrlEvents_FingerDownEvent
        Public idSensor As String
        Public Sub New(idSensor As String)
            Me.idSensor = idSensor
        End Sub
    End Class

    Public Class _IGrFingerXCtrlEvents_FingerUpEvent
        Public idSensor As String
        Public Sub New(idSensor As String)
            Me.idSensor = idSensor
        End Sub
    End Class

    Public Class _IGrFingerXCtrlEvents_ImageAcquiredEvent
        Public idSensor As String
        Public rawImage As Object   ' Byte(): tons de cinza, linha a linha, width * height bytes
        Public width As Integer
        Public height As Integer
        Public res As Integer       ' resolução em dpi
        Public Sub New(idSensor As String, rawImage As Byte(), width As Integer, height As Integer, res As Integer)
            Me.idSensor = idSensor
            Me.rawImage = rawImage
            Me.width = width
            Me.height = height
            Me.res = res
        End Sub
    End Class
#End Region

    Public Class AxGrFingerXCtrl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Const IdSensorPasta As String = "File_0"
        Private Const ErroSensor As Integer = -1

        Private WithEvents tmrPasta As New System.Windows.Forms.Timer With {.Interval = 300}
        Private vsPasta As String
        Private vbConectado As Boolean
        Private vbCapturando As Boolean
        Private vbOcupado As Boolean
        Private vsVistos As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private vnTamanhos As New Dictionary(Of String, Long)(StringComparer.OrdinalIgnoreCase)

        Public Event SensorPlug(sender As Object, e As _IGrFingerXCtrlEvents_SensorPlugEvent)
        ' a pasta não se desconecta: o evento existe porque o programa o trata
        Public Event SensorUnplug(sender As Object, e As _IGrFingerXCtrlEvents_SensorUnplugEvent)
        Public Event FingerDown(sender As Object, e As _IGrFingerXCtrlEvents_FingerDownEvent)
        Public Event FingerUp(sender As Object, e As _IGrFingerXCtrlEvents_FingerUpEvent)
        Public Event ImageAcquired(sender As Object, e As _IGrFingerXCtrlEvents_ImageAcquiredEvent)

        ' estado do ActiveX gravado pelo designer (vem Nothing): guardado, nada se lê dele
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Com o controle na tela, a primeira volta do timer (já no laço de mensagens, depois do Load
        ' do formulário) conecta o leitor: SensorPlug.
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Not vbConectado Then tmrPasta.Start()
        End Sub

        Public Function CapStartCapture(idSensor As String) As Integer
            If Trim(idSensor) <> IdSensorPasta Then Return ErroSensor
            ' o que já está na pasta não é captura
            vsVistos.Clear()
            vnTamanhos.Clear()
            For Each vsArquivo As String In ImagensDaPasta()
                vsVistos.Add(vsArquivo)
            Next
            vbCapturando = True
            tmrPasta.Start()
            Return 0
        End Function

        Public Function CapStopCapture(idSensor As String) As Integer
            If Trim(idSensor) <> IdSensorPasta Then Return ErroSensor
            vbCapturando = False
            tmrPasta.Stop()
            Return 0
        End Function

        Private Sub tmrPasta_Tick(sender As Object, e As EventArgs) Handles tmrPasta.Tick
            ' um tratador com MsgBox deixa o timer correr: não entra de novo
            If vbOcupado Then Exit Sub
            vbOcupado = True
            Try
                If Not vbConectado Then
                    vsPasta = PastaDoLeitor()
                    Directory.CreateDirectory(vsPasta)
                    vbConectado = True
                    If Not vbCapturando Then tmrPasta.Stop()
                    RaiseEvent SensorPlug(Me, New _IGrFingerXCtrlEvents_SensorPlugEvent(IdSensorPasta))
                ElseIf vbCapturando Then
                    LeNovaImagem()
                End If
            Finally
                vbOcupado = False
            End Try
        End Sub

        ' Lê uma imagem nova por volta; só quando o tamanho dela não mudou desde a volta anterior
        ' (terminou de ser copiada).
        Private Sub LeNovaImagem()
            For Each vsArquivo As String In ImagensDaPasta()
                If vsVistos.Contains(vsArquivo) Then Continue For
                Dim vnTamanho, vnAnterior As Long
                Try
                    vnTamanho = New FileInfo(vsArquivo).Length
                Catch ex As IOException
                    Continue For
                End Try
                If vnTamanho = 0 OrElse Not vnTamanhos.TryGetValue(vsArquivo, vnAnterior) OrElse vnAnterior <> vnTamanho Then
                    vnTamanhos(vsArquivo) = vnTamanho
                    Continue For
                End If
                vsVistos.Add(vsArquivo)
                vnTamanhos.Remove(vsArquivo)
                Dim vImagem As _IGrFingerXCtrlEvents_ImageAcquiredEvent = LeImagem(vsArquivo)
                If vImagem Is Nothing Then Continue For ' não é imagem legível: ignorada
                RaiseEvent FingerDown(Me, New _IGrFingerXCtrlEvents_FingerDownEvent(IdSensorPasta))
                RaiseEvent ImageAcquired(Me, vImagem)
                RaiseEvent FingerUp(Me, New _IGrFingerXCtrlEvents_FingerUpEvent(IdSensorPasta))
                Exit Sub
            Next
        End Sub

        Private Function ImagensDaPasta() As List(Of String)
            Dim vsLista As New List(Of String)
            If vsPasta = "" OrElse Not Directory.Exists(vsPasta) Then Return vsLista
            For Each vsArquivo As String In Directory.GetFiles(vsPasta)
                Select Case Path.GetExtension(vsArquivo).ToLowerInvariant()
                    Case ".png", ".jpg", ".jpeg", ".bmp"
                        vsLista.Add(vsArquivo)
                End Select
            Next
            vsLista.Sort(StringComparer.Ordinal)
            Return vsLista
        End Function

        Private Shared Function PastaDoLeitor() As String
            Dim vsPasta As String = Environment.GetEnvironmentVariable("SOLSALIA_LEITOR_PASTA")
            If vsPasta = "" Then vsPasta = ConfigurationManager.AppSettings("PastaLeitorBiometrico")
            If vsPasta = "" Then vsPasta = "leitor"
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, vsPasta)
        End Function

        ' Converte a imagem em tons de cinza de 8 bits (fundo transparente vira branco).
        ' Resolução: a gravada na imagem, senão 500 dpi.
        Private Shared Function LeImagem(vsArquivo As String) As _IGrFingerXCtrlEvents_ImageAcquiredEvent
            Try
                Using vFluxo As New MemoryStream(File.ReadAllBytes(vsArquivo)), vImagem As Image = Image.FromStream(vFluxo)
                    Dim w As Integer = vImagem.Width, h As Integer = vImagem.Height
                    Dim vnRes As Integer = 500
                    If (vImagem.Flags And ImageFlags.HasRealDpi) <> 0 AndAlso vImagem.HorizontalResolution > 0 Then vnRes = CInt(vImagem.HorizontalResolution)
                    Using vBmp As New Bitmap(w, h, PixelFormat.Format32bppArgb)
                        Using g As Graphics = Graphics.FromImage(vBmp)
                            g.Clear(Color.White)
                            g.DrawImage(vImagem, 0, 0, w, h)
                        End Using
                        Dim vDados As BitmapData = vBmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
                        Dim vbBgra(vDados.Stride * h - 1) As Byte
                        Runtime.InteropServices.Marshal.Copy(vDados.Scan0, vbBgra, 0, vbBgra.Length)
                        vBmp.UnlockBits(vDados)
                        Dim vbCinza(w * h - 1) As Byte
                        For y As Integer = 0 To h - 1
                            For x As Integer = 0 To w - 1
                                Dim p As Integer = y * vDados.Stride + x * 4
                                vbCinza(y * w + x) = CByte((vbBgra(p + 2) * 299 + vbBgra(p + 1) * 587 + vbBgra(p) * 114) \ 1000)
                            Next
                        Next
                        Return New _IGrFingerXCtrlEvents_ImageAcquiredEvent(IdSensorPasta, vbCinza, w, h, vnRes)
                    End Using
                End Using
            Catch ex As Exception ' arquivo que não é imagem (ArgumentException, OutOfMemoryException do GDI+) ou sumiu
                Return Nothing
            End Try
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then tmrPasta.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
