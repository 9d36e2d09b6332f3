Imports System.Reflection

''' <summary>
''' Responde às janelas modais (MsgBox, InputBox) que o código mostra durante um teste, que de
''' outro modo ficariam esperando. Cada resposta da fila vale para uma janela: um DialogResult
''' (Yes, No, OK, Cancel) para MsgBox, um texto para InputBox, o caminho do arquivo para
''' OpenFileDialog. Sem resposta na fila, confirma (OK ou Yes). Os textos das mensagens ficam em Mensagens.
''' Uso: Using dlg As New Dialogos(DialogResult.Yes, "123") ... End Using
''' </summary>
Public Class Dialogos
    Implements IDisposable

    Public ReadOnly Mensagens As New List(Of String)
    Private ReadOnly respostas As Queue(Of Object)
    Private WithEvents tmVigia As Timer

    Public Sub New(ByVal ParamArray vetRespostas() As Object)
        respostas = New Queue(Of Object)(vetRespostas)
        tmVigia = New Timer With {.Interval = 50}
        tmVigia.Start()
    End Sub

    Private Sub tmVigia_Tick(sender As Object, e As EventArgs) Handles tmVigia.Tick
        For Each frm As Form In Application.OpenForms
            If Not frm.Modal Then Continue For
            Dim campoTexto As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim caixa As TextBox = frm.Controls.OfType(Of TextBox)().FirstOrDefault()
            ' no OpenFileDialog do Mono o arquivo vai na caixa de combinação editável e o botão Abrir o confirma
            Dim caixaArquivo As ComboBox = frm.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            Mensagens.Add(If(campoTexto IsNot Nothing, CStr(campoTexto.GetValue(frm)), frm.Controls.OfType(Of Label)().Select(Function(l) l.Text).FirstOrDefault()))
            Dim resposta As Object = If(respostas.Count > 0, respostas.Dequeue(), Nothing)
            If TypeOf resposta Is String AndAlso caixaArquivo IsNot Nothing Then
                caixaArquivo.Text = CStr(resposta)
                frm.AcceptButton.PerformClick()
            ElseIf TypeOf resposta Is String Then
                If caixa IsNot Nothing Then caixa.Text = CStr(resposta)
                frm.DialogResult = DialogResult.OK
            ElseIf TypeOf resposta Is DialogResult Then
                frm.DialogResult = CType(resposta, DialogResult)
            ElseIf frm.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Yes") Then
                frm.DialogResult = DialogResult.Yes
            Else
                frm.DialogResult = DialogResult.OK
            End If
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmVigia.Stop()
        tmVigia.Dispose()
    End Sub

End Class
