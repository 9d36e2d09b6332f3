' Substituto da ferramenta de suporte remoto (anydesk.exe), que não se tem aqui.
' Só registra como foi chamado: acrescenta a data/hora e os argumentos a anydesk.log, ao lado do programa.
Module Programa
    Function Main(args As String()) As Integer
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "anydesk.log"),
                           Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
