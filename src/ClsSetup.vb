''' <summary>
''' Parâmetros gerais do sistema (o objeto global _setup), lidos da tabela setup.
''' </summary>
Public Class ClsSetup

    ' Atendimentos anteriores a esta data pertencem a período encerrado
    Public Property Data_Fechamento_Sistema As Date
    Public Property limite_anual_hospitalar As Double = 0
    Public Property limite_maximo_exames_analises_clinicas As Integer = 0

    Public Sub Carregar()
        Dim ds As DataSet = _PG.DsQuery("select data_fechamento_sistema, limite_anual_hospitalar, limite_maximo_exames_analises_clinicas from setup limit 1")
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With ds.Tables(0).Rows(0)
            If Not IsDBNull(.Item(0)) Then Data_Fechamento_Sistema = CDate(.Item(0))
            If Not IsDBNull(.Item(1)) Then limite_anual_hospitalar = CDbl(.Item(1))
            If Not IsDBNull(.Item(2)) Then limite_maximo_exames_analises_clinicas = CInt(.Item(2))
        End With
    End Sub

End Class
