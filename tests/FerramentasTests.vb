Public Class FerramentasTests

    <Fact>
    Public Sub ExtraiItemListaContaDeUm()
        Dim oTools As New cTools
        Assert.Equal("16981", oTools.ExtraiItemLista("16981;CONSULTA;21,22", 1, ";"))
        Assert.Equal("21,22", oTools.ExtraiItemLista("16981;CONSULTA;21,22", 3, ";"))
        Assert.Equal("", oTools.ExtraiItemLista("16981;CONSULTA", 3, ";"))
    End Sub

    <Fact>
    Public Sub DiaUtilPulaFimDeSemana()
        Dim oData As New ClsData
        ' 01/06/2024 é sábado: o quinto dia útil é sexta, 07/06
        Assert.Equal(#6/7/2024#, oData.DiaUtil(#6/1/2024#, 5))
        ' 01/03/2024 é sexta e conta como o primeiro
        Assert.Equal(#3/7/2024#, oData.DiaUtil(#3/1/2024#, 5))
    End Sub

End Class
