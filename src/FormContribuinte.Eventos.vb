' Clicking BtnApagarEstadoCivil disables BtnVerEstadoCivil, and nothing here re-enables it; the
' CmbMatricula selection and txtCPFPesquisa text-change handlers are empty, so those events do
' nothing here.
Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

    Private Sub BtnApagarEstadoCivil_Click(sender As Object, e As EventArgs) Handles BtnApagarEstadoCivil.Click
        BtnVerEstadoCivil.Enabled = False
    End Sub

    Private Sub CmbMatricula_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMatricula.SelectedIndexChanged

    End Sub

    Private Sub txtCPFPesquisa_TextChanged(sender As Object, e As EventArgs) Handles txtCPFPesquisa.TextChanged

    End Sub
End Class
