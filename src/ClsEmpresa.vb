' Holds one company's fixed identity, its two logging switches and the parts of a database
' connection. The identity and switches come from field initializers, and every property setter is
' empty, so assignments to them are dropped. LoadManager fills the host, port, user and name once
' from the setup_host row named manager2 through Main._PG, while the password is read from
' application settings on each access.
Imports Npgsql

Public Class ClsEmpresa

    Private vsNome As String = "Entidade Exemplo Ltda"
    Private vnIdEmpresa As Long = 1

    Private vbUsaLogLocalTXT As Boolean = True
    Private vbUsaLogRastreamento As Boolean = True

    Private StrDatabaseName As String = ""
    Private StrDatabaseUser As String = ""
    Private StrDatabasePW As String = ""
    Private StrDatabaseHost As String = ""
    Private StrDatabasePort As String = ""

    Private drGeneric As NpgsqlDataReader

    Public Property Id As Long
        Get
            Return vnIdEmpresa
        End Get
        Set
        End Set
    End Property
    Public Property Nome As String
        Get
            Return vsNome
        End Get
        Set
        End Set
    End Property
    Public Property UsaLogLocalTXT As Boolean
        Get
            Return vbUsaLogLocalTXT
        End Get
        Set
        End Set
    End Property
    Public Property UsaLogRastreamento As Boolean
        Get
            Return vbUsaLogRastreamento
        End Get
        Set
        End Set
    End Property

    ' CONSTRUÇAO DO CONNECTION_STRING
    Public Property DatabaseName As String
        Get
            Return StrDatabaseName
        End Get
        Set
        End Set
    End Property
    Public Property DatabaseUser As String
        Get
            Return StrDatabaseUser
        End Get
        Set
        End Set
    End Property
    Public Property DatabasePort As String
        Get
            Return StrDatabasePort
        End Get
        Set
        End Set
    End Property
    Public Property DatabaseHost As String
        Get
            Return StrDatabaseHost
        End Get
        Set
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other connection parts, this value is not stored in a field; a missing
    ''' SenhaGerenciador key gives an empty string.
    ''' </summary>
    Public Property DatabasePW As String
        Get
            ' a senha do banco do gerenciador vem da configuração SenhaGerenciador (App.config)
            Return If(System.Configuration.ConfigurationManager.AppSettings("SenhaGerenciador"), "")
        End Get
        Set
        End Set
    End Property

    Public Sub LoadManager()
        ' An empty name means nothing has been loaded yet, so after one successful load later
        ' calls do nothing.
        If StrDatabaseName = "" Then
            Main._PG.Conectar(True)
            Me.drGeneric = Main._PG.DrQuery("select * from setup_host where name='manager2'", True)
            ' With no matching row the connection is closed and the fields stay empty, so the next
            ' call tries again.
            If Not drGeneric.HasRows Then
                Call Main._PG.Desconectar()
                Exit Sub
            Else
                Me.drGeneric.Read()
                ' The name column is stored as the database name, so after loading DatabaseName
                ' returns manager2.
                StrDatabaseName = CStr(Me.drGeneric("name"))
                StrDatabaseUser = CStr(Me.drGeneric("host_user"))
                StrDatabasePort = CStr(Me.drGeneric("host_port"))
                StrDatabaseHost = CStr(Me.drGeneric("host"))

            End If
        End If

    End Sub

End Class
