' Declares the form's private state fields, builds its controls through InitializeComponent when
' constructed, and releases the designer's component container when disposed.
Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private toolTip1 As New System.Windows.Forms.ToolTip

    Dim _Pessoa As New ClsPessoa
    Dim BolLeitorBiometricoAtivado As Boolean = False
    Dim StrSituacaoInicialLeitor As String = ""
    Dim idDigitalCapturada As Integer = 0
    Dim vbIdentificouDigital As Boolean = False

    Dim vbInsert As Boolean = True
    Dim _SMS As New ClsSMS

    Dim vbInsercaoDependente As Boolean = False
    Dim ErroLeitor As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, and only if the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
