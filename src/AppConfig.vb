' Reads named values from the executable's configuration: GetProperty searches the connection
' strings and GetSection reads appSettings. Both pass the stored text through _s.CriptaTexto
' before returning it. GetSection also rewrites any value still beginning with "server", then
' calls VerificaConfigEncryption.
Imports System.Configuration
Public Class AppConfig


    Public _config As Configuration
    Private section As ConnectionStringsSection

    Private appName As String = "solsalia.exe"
    Private LoginAppConfig As String

    ''' <summary>
    ''' A failure here is shown and leaves _config or section as Nothing; GetProperty and
    ''' GetSection then return "".
    ''' </summary>
    Sub New()
        Try
            LoginAppConfig = ConfigurationManager.AppSettings("login")
            _config = ConfigurationManager.OpenExeConfiguration(appName)
            section = CType(_config.GetSection("connectionStrings"), ConnectionStringsSection)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function GetProperty(SectionName As String) As String
        Dim resposta As String = ""
        If section Is Nothing Then Return resposta
        ' Scans the list by exact, case-sensitive name and stops at the first match; an unknown
        ' name returns "".
        For I As Integer = 0 To section.ConnectionStrings.Count - 1
            If section.ConnectionStrings(I).Name = SectionName Then
                resposta = section.ConnectionStrings.Item(I).ConnectionString
                resposta = _s.CriptaTexto(section.ConnectionStrings.Item(I).ConnectionString, False, "")
                Exit For
            End If
        Next

        Return resposta
    End Function

    Public Function GetSection(SectionName As String) As String
        Dim resposta As String = ""
        If _config Is Nothing OrElse _config.AppSettings.Settings(SectionName) Is Nothing Then Return ""
        resposta = _config.AppSettings.Settings(SectionName).Value

        ' Substring(0, 6) below would throw on a shorter value, so "abc" is returned unchanged.
        If resposta.Length < 6 Then Return resposta
        ' The stored value is replaced by its CriptaTexto(True) form and saved. It uses the same
        ' "base" plus name key as the read below, so each later call skips this branch.
        If resposta.Substring(0, 6) = "server" Then
            _config.AppSettings.Settings.Remove(SectionName)
            _config.AppSettings.Settings.Add(SectionName, _s.CriptaTexto(resposta, True, "base" & SectionName))
            _config.Save(ConfigurationSaveMode.Modified)
            ' Makes ConfigurationManager reread appSettings from disk instead of its cached copy.
            ConfigurationManager.RefreshSection("appSettings")
            VerificaConfigEncryption()
        End If

        resposta = _s.CriptaTexto(_config.AppSettings.Settings(SectionName).Value, False, "base" & SectionName)
        Return resposta
    End Function

    Public Sub VerificaConfigEncryption()
        Try
            If section.SectionInformation.IsProtected Then

            Else
                ' Protects connectionStrings with the DPAPI provider, and Save writes the
                ' protected form; a section that is already protected is left alone.
                section.SectionInformation.ProtectSection("DataProtectionConfigurationProvider")
                _config.Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
