' Substituto do programa separado de cadastro de digitais (LeitorSolsalia.exe), que não se tem aqui.
' Só registra como foi chamado: acrescenta a data/hora e os argumentos a LeitorSolsalia.log, ao lado do programa.
Module Programa
    Function Main(args As String()) As Integer
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LeitorSolsalia.log"),
                           Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
