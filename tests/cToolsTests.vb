''' <summary>
''' Exercises helpers of cTools. ValidaCPF accepts a valid CPF with or without punctuation and
''' rejects a wrong check digit or all-equal digits. FormataString fills a mask's # slots with
''' digits and stops when digits run out, so "1234" gives "123.4". CarregaCombo loads rows from a
''' query, and PosicionaCombo selects by id, with -1 clearing the selection. The combo rows are
''' tagged with a GUID marker so the query sees only this test's rows.
''' </summary>
Public Class cToolsTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    <Fact>
    Public Sub ValidaCPFConfereDigitos()
        Dim oTools As New cTools
        Assert.True(oTools.ValidaCPF("529.982.247-25"))
        Assert.True(oTools.ValidaCPF("52998224725"))
        Assert.False(oTools.ValidaCPF("529.982.247-24"))
        Assert.False(oTools.ValidaCPF("111.111.111-11"))
    End Sub

    <Fact>
    Public Sub FormataStringPreencheMascara()
        Dim oTools As New cTools
        Assert.Equal("123_456_789_09", oTools.FormataString("###_###_###_##", "12345678909"))
        Assert.Equal("123.4", oTools.FormataString("###.###.###-##", "1234"))
    End Sub

    <Fact>
    Public Sub CarregaComboEPosicionaComboComLinhasDoBanco()
        Dim vsMarca As String = "cb" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Valor("insert into estado_civil (descricao) values (@p1 || 'A'), (@p1 || 'B')", vsMarca)
        Dim IdB As Integer = CInt(Valor("select id_estado_civil from estado_civil where descricao=@p1", vsMarca & "B"))
        Dim oTools As New cTools
        Using cmb As New ComboBox
            oTools.CarregaCombo(cmb, "SELECT id_estado_civil, descricao FROM estado_civil where descricao like '" & vsMarca & "%' order by descricao")
            Assert.Equal(2, cmb.Items.Count)
            oTools.PosicionaCombo(cmb, IdB)
            Assert.Equal(vsMarca & "B", cmb.Text)
            oTools.PosicionaCombo(cmb, -1)
            Assert.Equal(-1, cmb.SelectedIndex)
        End Using
    End Sub

End Class
