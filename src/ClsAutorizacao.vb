''' <summary>
''' Autorização de atendimento (tabela atendimento_autorizacao).
''' </summary>
Public Class ClsAutorizacao

#Region "Propriedades"
    ' autorização em uso (0 nenhuma)
    Public Property IntAutorizacao As Integer = 0
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Motivo pelo qual a autorização lida (linha de atendimento_autorizacao) não pode ser usada,
    ''' já avisado ao usuário; "" quando pode.
    ''' </summary>
    Public Function ImpeditivosDeUso(ByVal dr As Npgsql.NpgsqlDataReader) As String
        Dim vsMotivo As String = ""
        If Trim(dr.Item("situacao") & "") = "C" Then
            vsMotivo = "Autorização informada está cancelada."
        ElseIf Val(dr.Item("sessoes_realizadas") & "") >= Val(dr.Item("sessoes_autorizadas") & "") Then
            vsMotivo = "Autorização informada já teve todas as sessões autorizadas (" & Val(dr.Item("sessoes_autorizadas") & "") & ") realizadas."
        End If
        If vsMotivo <> "" Then MsgBox(vsMotivo, MsgBoxStyle.Exclamation, "Autorização não permitida.")
        Return vsMotivo
    End Function
#End Region

End Class
