<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Liga os globais do programa ao banco de testes que o comando de testes cria a partir do esquema.
''' </summary>
Public Module BancoTeste

    Public ReadOnly Property Conexao As String
        Get
            Return If(Environment.GetEnvironmentVariable("SOLSALIA_TESTE_CONEXAO"),
                      "Host=localhost;Port=5432;Database=solsalia_test;Username=solsalia;Password=solsalia;")
        End Get
    End Property

    Public Sub Prepara()
        Main.StrConection_NPG_Solsalia = Conexao
        Main.StrConection_NPG_SolsaliaInterno = Conexao
        Main._PG = New ClsBancoNPG(Conexao, "", "")
        Main._e = New ClsEmpresa
    End Sub

    ''' <summary>Um valor da primeira linha de uma consulta feita direto no banco.</summary>
    Public Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        Using cn As New NpgsqlConnection(Conexao)
            cn.Open()
            Dim cmd As New NpgsqlCommand(sql, cn)
            For i As Integer = 0 To parametros.Length - 1
                cmd.Parameters.AddWithValue("p" & (i + 1), parametros(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
