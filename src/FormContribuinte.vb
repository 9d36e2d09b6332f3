' Declares the designer-held state of a Windows Forms window: its buttons, labels, combo boxes,
' group boxes, a picker, a file dialog, a tab page and a GrFingerX ActiveX control. It also
' declares the plain fields that its members share, such as a person id, upload ids and text
' slots, and a Npgsql data reader. Two Win32 message constants and the user32 SetParent and
' SendMessage imports let the form reparent a window and send it a maximize command.
Imports System.ComponentModel
Imports System
Imports Npgsql
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Configuration.ConfigurationSettings

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormContribuinte
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Private WithEvents BtnHistoricoAlteracoes As System.Windows.Forms.Button
    ''' <summary>
    ''' Public, unlike most controls here, so code outside the form can reach this control directly.
    ''' </summary>
    Public WithEvents AxGrFingerXCtrl1 As AxGrFingerXLib.AxGrFingerXCtrl
    Private WithEvents PicEmail As System.Windows.Forms.PictureBox
    Private WithEvents BtnLimpar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Private WithEvents BtnExclui As System.Windows.Forms.Button
    Private WithEvents BtnSalvar As System.Windows.Forms.Button
    Private WithEvents GrpMedico As System.Windows.Forms.GroupBox
    Private WithEvents lblMatricula As System.Windows.Forms.Label
    Private WithEvents txtCPFPesquisa As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents BtnAtendimentos As System.Windows.Forms.Button
    Private WithEvents BtnCarteirinha As System.Windows.Forms.Button
    Private WithEvents BtnCENED As System.Windows.Forms.Button
    Private WithEvents BtnVerCargo As System.Windows.Forms.Button
    Private WithEvents grpSenha As System.Windows.Forms.GroupBox
    Private WithEvents btnValidaSenha As System.Windows.Forms.Button
    Private WithEvents mskSenha As System.Windows.Forms.MaskedTextBox
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents BtnHistoricoValidacao As System.Windows.Forms.Button
    Private WithEvents BtnGuia As System.Windows.Forms.Button
    Private WithEvents BtnSalvarDependente As Button
    Private WithEvents BtnPesquisaCPF As Button
    Private WithEvents BtnPesquisaMatricula As Button
    Private WithEvents PicCelular As PictureBox
    Private WithEvents lblTitular As Label
    Private WithEvents TabProventos As TabPage
    Private WithEvents BtnFichaFuncional As Button
    ''' <summary>
    ''' Friend, so any code in the same assembly can read or fill this combo box.
    ''' </summary>
    Friend WithEvents CmbMatricula As ComboBox
    Private WithEvents CmbPesquisaCargo As ComboBox
    Private WithEvents Label25 As Label
    Private WithEvents CmbPesquisaSecretaria As ComboBox
    Private WithEvents Label24 As Label
    Private WithEvents CmbPesquisaTipoUsuario As ComboBox
    Private WithEvents Label23 As Label
    Private WithEvents BtnPesquisaAvançada As Button
    Private WithEvents BtnReplicarBiometrias As Button
    Private WithEvents BtnExcluirTodasBiometrias As Button
    Private WithEvents lblValidadeSenha As Label
    Private WithEvents DatValidadeSenha As DateTimePicker
    Private WithEvents BtnApagarRG As Button
    Private WithEvents BtnApagarEstadoCivil As Button
    Private WithEvents BtnApagarCargo As Button
    Private WithEvents BtnApagarCPF As Button
    Private WithEvents BtnApagarEndereco As Button
    Private WithEvents BtnApagarFoto As Button
    Private WithEvents Label26 As Label
    Private WithEvents CmbComunicacao As ComboBox

    ''' <summary>
    ''' Public and zero until something assigns it, so zero means no person has been set.
    ''' </summary>
    Public IdPessoa As Integer

    Private QualidadeDaDigital As Integer
    ''' <summary>
    ''' An open Npgsql reader keeps its connection busy, so this reader must be closed before that
    ''' connection runs another command.
    ''' </summary>
    Private drGeneric As NpgsqlDataReader

    Private IdSensor As String
    Private StrMotivoAlteracao As String
    Private StrNewFoto As String
    Private StrAux As String

    Private MatriculaExterna As String
    Private BolPesquisaAvancada As Boolean
    Private IdTipoUpload As Integer
    ''' <summary>
    ''' Upload ids exist for suffixes 21, 22, 24, 25, 26 and 33, but the StrNew text fields below
    ''' cover only 21, 22, 24, 25 and 26.
    ''' </summary>
    Private IdUpload21 As Integer
    Private IdUpload22 As Integer
    Private IdUpload26 As Integer
    Private IdUpload24 As Integer
    Private IdUpload25 As Integer
    Private IdUpload33 As Integer
    Private StrNew21 As String
    Private StrNew22 As String
    Private StrNew24 As String
    Private StrNew25 As String
    Private StrNew26 As String

    ''' <summary>
    ''' 274 is 0x0112, Win32 WM_SYSCOMMAND, and 61488 is 0xF030, SC_MAXIMIZE. Sent together, they
    ''' ask a window to maximize as if chosen from its system menu.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = 274
    'Maximize window 
    Private Const SC_MAXIMIZE As Integer = 61488

    ''' <summary>
    ''' Declare Auto picks the ANSI or Unicode entry point for the platform. SetParent returns the
    ''' previous parent handle, or zero on failure.
    ''' </summary>
    Public Declare Auto Function SetParent Lib "user32.dll" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As Integer
    ''' <summary>
    ''' SendMessage waits until the target window has handled the message before returning.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
End Class
