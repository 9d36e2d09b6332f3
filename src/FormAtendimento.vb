' Declares the state of a Windows Forms form as fields only: control references, a background
' worker, Npgsql readers for PostgreSQL, datasets, images, counters and flags, with no methods or
' logic. Controls are declared WithEvents, so event handlers can attach to them with Handles
' clauses. Fields declared with Dim at class level are private, like those marked Private, while
' the Public and Friend fields can be read and changed from outside the form.
Imports Npgsql
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormAtendimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components, typed only as the IContainer interface, so it holds
    ''' Nothing until an instance is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The numbered labels are not declared in numeric order, so find a label by its name rather
    ''' than by its position in this list.
    ''' </summary>
    Friend WithEvents Lbl16 As Label
    Friend WithEvents Lbl17 As Label
    Friend WithEvents lb53 As Label
    Friend WithEvents lbl52 As Label
    Friend WithEvents lbl47 As Label
    Friend WithEvents lbl46 As Label
    Friend WithEvents lbl45 As Label
    Friend WithEvents lbl44 As Label
    Friend WithEvents lbl43 As Label
    Friend WithEvents lbl42 As Label
    Friend WithEvents lbl41 As Label
    Friend WithEvents lbl31 As Label
    Friend WithEvents lbl32 As Label
    Friend WithEvents lbl33 As Label
    Friend WithEvents lbl34 As Label
    Friend WithEvents lbl35 As Label
    Friend WithEvents lbl36 As Label
    Friend WithEvents lbl37 As Label
    Friend WithEvents lbl54 As Label
    Friend WithEvents lbl55 As Label
    Friend WithEvents Lbl27 As Label
    Friend WithEvents Lbl26 As Label
    Friend WithEvents Lbl25 As Label
    Friend WithEvents Lbl24 As Label
    Friend WithEvents Lbl23 As Label
    Friend WithEvents Lbl22 As Label
    Friend WithEvents Lbl21 As Label
    ''' <summary>
    ''' Holds a date chosen by the user; it is the only DateTimePicker declared here.
    ''' </summary>
    Friend WithEvents DatAtendimento As DateTimePicker
    Friend WithEvents LblDataAtendimento As Label
    Friend WithEvents Lbl74 As Label
    Friend WithEvents Lbl73 As Label
    Friend WithEvents Lbl72 As Label
    Friend WithEvents Lbl71 As Label
    Friend WithEvents Lbl81 As Label
    Friend WithEvents LBL84 As Label
    Friend WithEvents Lbl83 As Label
    Friend WithEvents Lbl82 As Label
    Friend WithEvents Lbl85 As Label
    Friend WithEvents Lbl75 As Label
    Friend WithEvents Lbl65 As Label
    Friend WithEvents Lbl64 As Label
    Friend WithEvents Lbl63 As Label
    Friend WithEvents Lbl62 As Label
    Friend WithEvents Lbl61 As Label
    Friend WithEvents Lbl51 As Label
    Friend WithEvents GrpOPME As GroupBox
    ''' <summary>
    ''' Rich text box sitting beside the GroupBox above; the two are separate fields and must each
    ''' be wired to their own events.
    ''' </summary>
    Friend WithEvents RtbOPME As RichTextBox
    Friend WithEvents Lbl28 As Label
    Friend WithEvents lbl38 As Label
    Friend WithEvents lbl48 As Label
    Friend WithEvents Lbl18 As Label
    Friend WithEvents TabExamesVinculados As TabPage
    ''' <summary>
    ''' Grid paired with the tab page above and with the masked total box below, which keeps a
    ''' formatted number apart from the grid rows.
    ''' </summary>
    Friend WithEvents DrgExamesVinculados As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents MskTotalExamesVinculados As MaskedTextBox
    Friend WithEvents BtnWhats As Button
    Friend WithEvents PicPrestador As PictureBox
    Friend WithEvents PanAvaliacao As Panel
    ''' <summary>
    ''' Ten PictureBoxes form two sets of five, an empty set and a full set, each numbered 1 to 5,
    ''' so any change to one set needs the matching change in the other.
    ''' </summary>
    Friend WithEvents PicEstrelaVazia5 As PictureBox
    Friend WithEvents PicEstrelaVazia4 As PictureBox
    Friend WithEvents PicEstrelaVazia3 As PictureBox
    Friend WithEvents PicEstrelaVazia2 As PictureBox
    Friend WithEvents PicEstrelaVazia1 As PictureBox
    Friend WithEvents PicEstrelaCheia1 As PictureBox
    Friend WithEvents PicEstrelaCheia5 As PictureBox
    Friend WithEvents PicEstrelaCheia4 As PictureBox
    Friend WithEvents PicEstrelaCheia3 As PictureBox
    Friend WithEvents PicEstrelaCheia2 As PictureBox
    ''' <summary>
    ''' Each picture is declared twice, as a plain and a green variant, matching the two Image
    ''' fields per item at the end of the class.
    ''' </summary>
    Friend WithEvents PicNFSe As PictureBox
    Friend WithEvents PicNFSeVerde As PictureBox
    Friend WithEvents PicPrescricao As PictureBox
    Friend WithEvents PicPrescricaoVerde As PictureBox
    ''' <summary>
    ''' BackgroundWorker runs its DoWork handler on a thread-pool thread, so controls must not be
    ''' touched there; use ReportProgress or RunWorkerCompleted instead.
    ''' </summary>
    Friend WithEvents BackgroundActivity As ComponentModel.BackgroundWorker

#Region "Definições para Validação"
    '------------------ Classes para BD --------------------------
    Public drGeneric As NpgsqlDataReader
    ''' <summary>
    ''' Npgsql allows only one open reader per connection, so a reader held in one of these public
    ''' fields must be closed before another command runs on the same connection.
    ''' </summary>
    Public drDigitais As NpgsqlDataReader
    '-------------------------------------------------------------

    '-------------------------  Classes para Digital --------------

    Private vbPassou As Boolean

    '--------------------------------------------------------------

    '----------------------------- Leitor Biometrico --------------------------------
    Dim RetornoLeitor As Integer
    Dim StrSituacaoInicialLeitor As String
    ''' <summary>
    ''' Counters start at zero and keep their value for the form's lifetime until code resets them.
    ''' </summary>
    Dim vnContaDigitalRuim As Integer
    Dim vnContaDigitalNaoIdentificada As Integer
    Dim vnContaDigitalNaoLocalizada As Integer
    '--------------------------------------------------------------------------------

    '------------------------------- Novo Atendimento ---------------------------------
    Dim vsSenha As String

    '----------------------------------------------------------------------------------

    '--------------------------------- Consultas -------------------------------------
    Private vdData As Date
    ''' <summary>
    ''' Date fields default to DateTime.MinValue, so using them before assignment gives a start or
    ''' end of year 1.
    ''' </summary>
    Private vdDataFim As Date
    Private IdSetor As Integer
    Private vsSetor As String
    Private vsMedico As String

    Private vtTempoConexao As TimeSpan
    ''' <summary>
    ''' If this start time is unassigned, Now minus it gives a span of roughly two thousand years
    ''' instead of a connection time.
    ''' </summary>
    Private vdInicioConexao As Date
    '--------------------------------------------------------------------------------

    '----------------------------------- Agendamento --------------------------------
    Dim vbEncerrar As Boolean
    ''' <summary>
    ''' Declared as Long rather than Integer, so it holds values beyond the 32-bit range.
    ''' </summary>
    Dim vnPosicaoMouse As Long

    Dim QualidadeDaDigital As Integer

    '--------------------------------------------------------------------------------

    '---------------------------------- Agendamento -------------------------------
    '------------------------------------------------------------------------------

    '------------------------------------- Envio de Tempos -------------------------------------
    Dim UltimoEnvioTempo As Date
    '-------------------------------------------------------------------------------------------

    '--------------------------------------- Variáveis de Configuração ------------------------

    '------------------------------------------------------------------------------------------

    '-------------------- Variáveis de Carga Inicial do Sistema -------------------------------

    Private drServicos As NpgsqlDataReader
#End Region

#Region "Definições para Atendimento"
#Region "Variáveis"
    '-------------------------- Variáveis do Atendimento ------------------
    '----------------------------------------------------------------------

    '------------------- Variáveis de Digitação Humanizada ----------------
    Friend vsJustificativa As String
    ''' <summary>
    ''' Flag defaults to False until code sets it.
    ''' </summary>
    Dim BolCarregandoCombo As Boolean

    ''' <summary>
    ''' Both DataSets are Nothing until created, so accessing their tables first throws
    ''' NullReferenceException.
    ''' </summary>
    Dim ds As DataSet
    Dim dsHospitalar As DataSet

    '----------------------------------------------------------------------
#End Region
#End Region

    ''' <summary>
    ''' Justification text and the Integer id are stored side by side; the id is 0 until it is
    ''' assigned.
    ''' </summary>
    Dim StrJustificativaCorrecao As String
    Dim IdAtendimentoCorrecao As Integer

    ''' <summary>
    ''' Id fields default to 0, so 0 cannot be told apart from an id that was never set.
    ''' </summary>
    Private idServicoInformado As Integer
    Private idUploadAtendimento As Integer
    Private IdUploadNFSe As Integer

    Private IntAutorizacaoHospitalar As Integer
    Private bolUsouAutorizacao As Boolean
    Private BolCarregandoComboInicial As Boolean

    Dim idGlo_MedicoOriginal As Integer

    Dim StrAux As String

    Dim vbSalvouAutomatico As Boolean

    Dim StrArquivoDespesasHospitalares As String
    Dim TotalTentativasBiometricas As Integer

    ''' <summary>
    ''' Images come in pairs, a plain and an OK variant for each item, in the same way as the
    ''' picture boxes above.
    ''' </summary>
    Dim imgNFSe As System.Drawing.Image
    Dim imgNFSeOK As System.Drawing.Image
    Dim imgPrescricao As System.Drawing.Image
    Dim imgPrescricaoOK As System.Drawing.Image

End Class
