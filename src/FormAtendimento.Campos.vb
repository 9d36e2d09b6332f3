' Declares the instance state shared across the partial FormAtendimento class, builds its controls
' in the constructor and releases them in Dispose. Fields start at zero, empty string or False,
' and several hold ClsServico, ClsAutorizacao, ClsAtendimento and ClsPessoa instances created once
' per form.
Imports System.Drawing.Printing
Imports Npgsql
Imports System.Media
Imports GrFingerXLib
Imports System.Net.Http
Imports System.Diagnostics

Partial Public Class FormAtendimento
    Inherits Form

    Dim TipoValidacao As String = ""
    Dim BolLeitorBiometricoAtivado As Boolean = False
    Dim TestouLeitor As Boolean = False

    Dim vbSenhaValidada As Boolean = False
    Dim vbIdentificouDigital As Boolean = False
    Dim IdUltimoAtendimento As Int64 = 0
    Dim IdUltimoRetornoHospitalar As Int64 = 0
    Dim vsFiltro As String = ""
    Dim vsRetorno As String = ""
    Dim vsFiltroTexto As String = ""
    Private _ServicoPrincipal As ClsServico = New ClsServico
    Private _Servico As ClsServico = New ClsServico
    Private _HonorarioMedico As ClsServico = New ClsServico
    Private _HonorarioAnestesista As ClsServico = New ClsServico
    Private _Data As ClsData = New ClsData
    Private ReadOnly toolTip1 As ToolTip = New ToolTip
    Private ReadOnly toolTip3 As ToolTip = New ToolTip
    Dim vbPacoteAberto As Boolean = False
    Dim vbSelecionouMedico As Boolean = False
    Dim IdProcessoAtual As Int64 = 0
    Dim vsNomeUsuario As String = ""
    Dim idResponsavelFinanceiro As Int64 = 0
    ''' <summary>
    ''' Both timestamps take the moment the form instance is constructed, so their difference stays
    ''' zero until one is reassigned.
    ''' </summary>
    Dim vdTempoVerificacaoI As DateTime = Now
    Dim vdTempoVerificacaoF As DateTime = Now
    Dim UltimoEnvioPessoa As Integer = 0
    Public IdAutorizacaoRemota As Int64 = 0
    Public TipoAutorizacaoRemota As String = ""
    Dim IdResponsavelConsulta As Int64 = 0
    Dim vbResponsavelUsaDigital As Boolean = False
    Public vbLoad As Boolean = False
    Private _Autorizacao As ClsAutorizacao = New ClsAutorizacao
    Private _Atendimento As ClsAtendimento = New ClsAtendimento
    Public _Pessoa As ClsPessoa = New ClsPessoa
    Dim oUpdate As cUpdate = New cUpdate
    ''' <summary>
    ''' Built once at construction; the "0#" format pads the build number to at least two digits, so
    ''' version 2.3.5 reads "2.3.05" after the product name.
    ''' </summary>
    Dim StrVersaoApp As String = Application.ProductName & " Versão " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & Format(My.Application.Info.Version.Build, "0#")
    Dim IntContaTentativasSenhaGerencial As Integer = 0
    Dim BolCorrecao As Boolean = False
    Dim BolConsulta As Boolean = False
    Dim BolGravacao As Boolean = False
    ''' <summary>
    ''' VB array sizes are upper bounds, so ServicoGrid has five slots (0 to 4), ProcedimentoGrid
    ''' three and idGlo_MedicoHospitalar six.
    ''' </summary>
    Dim ServicoGrid(4) As String
    Dim ProcedimentoGrid(2) As String
    Private _SMS As ClsSMS = New ClsSMS
    Dim StrTipoUpLoad As String = "D"
    Dim idGlo_MedicoHospitalar(5) As Integer
    Dim AlertaTotal As String = ""
    Dim Avaliacao_Ahref As String = " "

    ''' <summary>
    ''' InitializeComponent must run before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on explicit disposal, and Finally makes the
        ' base form dispose even if that call throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
