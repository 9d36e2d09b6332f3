''' <summary>
''' Estação em uso (o objeto global _w): a linha desta máquina na tabela workstation.
''' </summary>
Public Class ClsWorkstation

    Public Property Nome As String = ""
    Public Property IP As String = ""
    Public Property idWorkstation As Integer = 0
    ' Leitor biométrico ligado a esta estação (id_leitor_biometrico)
    Public Property LeitorId As Integer = 0

    ''' <summary>
    ''' Carrega a estação pelo nome da máquina; a primeira vez, cadastra-a.
    ''' </summary>
    Public Sub Carregar()
        Nome = Environment.MachineName
        IP = _t.ObtemEnderecoIP()
        Dim ds As DataSet = _PG.DsQuery("select id_workstation, coalesce(id_leitor_biometrico, 0) from workstation where nome=@p1 order by id_workstation limit 1", Nome)
        If ds.Tables(0).Rows.Count = 0 Then
            _PG.Conectar(True)
            _PG.Execute("insert into workstation (nome, ip) values (@p1, @p2)", True, Nome, IP)
            Dim dr = _PG.DrQuery("select lastval()", True)
            If dr.Read() Then idWorkstation = CInt(dr(0))
            dr.Close()
            LeitorId = 0
            _PG.Desconectar()
        Else
            idWorkstation = CInt(ds.Tables(0).Rows(0)(0))
            LeitorId = CInt(ds.Tables(0).Rows(0)(1))
        End If
    End Sub

End Class
