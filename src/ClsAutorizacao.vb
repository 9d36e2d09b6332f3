''' <summary>
''' Autorização de atendimento (tabela atendimento_autorizacao).
''' </summary>
Public Class ClsAutorizacao

#Region "Propriedades"
    ' autorização em uso (0 nenhuma)
    Public Property IntAutorizacao As Integer = 0
#End Region

#Region "Metodos"
    Public Function ImpeditivosDeUso(ByVal dr As Npgsql.NpgsqlDataReader) As String
        Return ""
    End Function
#End Region

End Class
