Imports Com.Alvozo.Core.Seguridad.Dao

''' <summary>
''' The logged-in user, kept in Session(WebCambios.DATOS_SESION). Login builds it from the Usuario row of
''' the login and the pages of the user's profile (PaginaPerfil), which SqlSiteMapProvider checks.
''' </summary>
Public Class Sesion

    ''' <summary>
    ''' The profile ids under the names some pages use (the values are those of Perfil).
    ''' </summary>
    Public MustInherit Class PerfilesSistema
        Inherits Perfil
    End Class

    Private ReadOnly _login As String
    Private ReadOnly _ip As String
    Private ReadOnly _idUsuario As Integer
    Private ReadOnly _idEmpresa As Integer
    Private ReadOnly _idPerfil As Integer
    Private ReadOnly _activo As Boolean
    Private ReadOnly _nombreUsuario As String
    Private ReadOnly _apellidoUsuario As String
    Private ReadOnly _paginas As New Dictionary(Of Integer, DataRow)
    Private _logout As Boolean

    ''' <summary>
    ''' Loads the user of the login and the pages of its profile, and records the time of this login.
    ''' </summary>
    Public Sub New(ByVal login As String, ByVal ip As String)
        Dim dao As SiteMapDao = SiteMapDao.ObtenerInstancia()
        Dim usuario As DataRow = dao.ObtenerDatosUsuario(login).Tables(0).Rows(0)

        _login = CStr(usuario("login"))
        _ip = ip
        _idUsuario = CInt(usuario("idUsuario"))
        _idEmpresa = CInt(usuario("idEmpresa"))
        _idPerfil = CInt(usuario("idPerfil"))
        _activo = CBool(usuario("activo"))
        _nombreUsuario = CStr(usuario("nombreUsuario"))
        _apellidoUsuario = CStr(usuario("apellidoUsuario"))

        For Each pagina As DataRow In dao.ObtenerPaginasUsuario(_idUsuario).Tables(0).Rows
            _paginas(CInt(pagina("idPagina"))) = pagina
        Next

        dao.ActualizarFechaUltimoLogin(_idUsuario)
    End Sub

    Public ReadOnly Property Login() As String
        Get
            Return _login
        End Get
    End Property

    Public ReadOnly Property IP() As String
        Get
            Return _ip
        End Get
    End Property

    Public ReadOnly Property IdUsuario() As Integer
        Get
            Return _idUsuario
        End Get
    End Property

    Public ReadOnly Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
    End Property

    Public ReadOnly Property IdPerfil() As Integer
        Get
            Return _idPerfil
        End Get
    End Property

    Public ReadOnly Property Activo() As Boolean
        Get
            Return _activo
        End Get
    End Property

    Public ReadOnly Property NombreUsuario() As String
        Get
            Return _nombreUsuario
        End Get
    End Property

    Public ReadOnly Property ApellidoUsuario() As String
        Get
            Return _apellidoUsuario
        End Get
    End Property

    ''' <summary>
    ''' The pages of the user's profile, keyed by idPagina.
    ''' </summary>
    Public ReadOnly Property Paginas() As Dictionary(Of Integer, DataRow)
        Get
            Return _paginas
        End Get
    End Property

    ''' <summary>
    ''' True once a newer login of the same user has replaced this session (ListaSesiones.RegistrarSesion).
    ''' </summary>
    Public Property Logout() As Boolean
        Get
            Return _logout
        End Get
        Set(ByVal value As Boolean)
            _logout = value
        End Set
    End Property

End Class
