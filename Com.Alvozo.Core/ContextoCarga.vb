Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Objeto que contendrá las variables del proceso de carga, las variables que son calculadas
''' en el proceso (si se tiene el identificador de la empresa), las consultas realizadas a la
''' base de datos para no ejecutarlas más de una vez, etc.
''' </summary>
''' <remarks></remarks>
Public Class ContextoCarga
    ''' <summary>
    ''' Process variables by name. CampoValorReferencia reads the "{idEmpresa}" key here, so
    ''' that key must be set before any reference using the marker is resolved.
    ''' </summary>
    Private _variables As Hashtable
    Public Property Variables() As Hashtable
        Get
            Return _variables
        End Get
        Set(ByVal value As Hashtable)
            _variables = value
        End Set
    End Property

    ''' <summary>
    ''' Optional shared database instance. When it is left as Nothing, ObtenerDB hands out an
    ''' instance from the locator instead.
    ''' </summary>
    Private _db As IDataBase
    Public Property DB() As IDataBase
        Get
            Return _db
        End Get
        Set(ByVal value As AccesoDatos.IDataBase)
            _db = value
        End Set
    End Property

#Region ""

    ''' <summary>
    ''' Representa el nombre de la hoja de excel que se va a procesar .
    ''' </summary>
    ''' <remarks></remarks>
    Private _nombreHojaExcel As String
    Public Property NombreHojaExcel() As String
        Get
            Return _nombreHojaExcel
        End Get
        Set(ByVal value As String)
            _nombreHojaExcel = value
        End Set
    End Property

    ''' <summary>
    ''' Representa el PathAbsoluto del archivo de excel a procesar.
    ''' </summary>
    ''' <remarks></remarks>
    Private _pathRaiz As String
    Public Property PathRaiz() As String
        Get
            Return _pathRaiz
        End Get
        Set(ByVal value As String)
            _pathRaiz = value
        End Set
    End Property

    ''' <summary>
    ''' Contiene en formato KEY (instrucción SQL utilizada para la consulta en la base de datos), VALUE (Resultado de la consulta)
    ''' el resultado de las consultas realizadas en la base de datos para así no volverla a realizar.
    ''' </summary>
    ''' <remarks></remarks>
    Private _consultas As Hashtable
    ''' <summary>
    ''' Lives as long as this context, so lookup results are reused across every row of a load.
    ''' A value may be empty when a lookup found nothing.
    ''' </summary>
    Public Property Consultas() As Hashtable
        Get
            Return _consultas
        End Get
        Set(ByVal value As Hashtable)
            _consultas = value
        End Set
    End Property

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Obtiene la instancia de base de datos de la propiedad DB o, si ésta está vacía,
    ''' una instancia nueva obtenida del localizador de servicios.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenerDB() As AccesoDatos.IDataBase
        ' The located instance is not stored in DB, so each call asks the locator again.
        If (IsNothing(DB)) Then
            Dim db1 As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), _
                                              IDataBase)
            Return db1
        Else
            Return DB
        End If
    End Function

#End Region

#Region "Métodos Privados"

    Public Sub New()
        Inicializar()
    End Sub

    Private Sub Inicializar()
        ' Both tables are created in the constructor, so they are never Nothing unless
        ' replaced through the setters.
        _variables = New Hashtable()
        _consultas = New Hashtable()
    End Sub

#End Region

#Region "Consultas"

    ''' <summary>
    ''' Overwrites an existing entry instead of failing, because Hashtable.Add throws on a
    ''' duplicate key.
    ''' </summary>
    Public Sub AgregarConsulta(ByVal query As String, ByVal valor As String)
        If (Consultas.ContainsKey(query)) Then
            Consultas(query) = valor
        Else
            Consultas.Add(query, valor)
        End If
    End Sub

#End Region

End Class
