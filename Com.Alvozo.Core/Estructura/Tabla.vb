Namespace Estructura
Public Class Tabla
    ''' <summary>
    ''' Define el nombre de la tabla en la base de datos
    ''' </summary>
    Private _nombre As String

    Public Property Nombre() As String
        Get
            Return _nombre
        End Get
        Set(ByVal Value As String)
            _nombre = Value
        End Set
    End Property

    ''' <summary>
    ''' Indica si la tabla requiere o no carga masiva
    ''' (valor 1 requiere carga masiva, 0 no requiere carga masiva, cualquier otro valor o mal 
    ''' formato indica 0)
    ''' </summary>
    Private _cargaMasiva As Integer

    Public Property CargaMasiva() As Integer
        Get
            Return _cargaMasiva
        End Get
        Set(ByVal Value As Integer)
            _cargaMasiva = Value
        End Set
    End Property

    ''' <summary>
    ''' Define la ubicación dentro del file system donde se encuentra el archivo xml la definición de la tabra
    ''' </summary>
    Private _pathXML As String

    Public Property PathXML() As String
        Get
            Return _pathXML
        End Get
        Set(ByVal Value As String)
            _pathXML = Value
        End Set
    End Property

    ''' <summary>
    ''' Contenedor con informacion relevante de la tabla, no se carga con el archivo XML
    ''' </summary>
    Private _ctx As ContextoCarga

    ''' <summary>
    ''' Must be set before a file processor opens the file, which reads PathRaiz and NombreHojaExcel
    ''' from it.
    ''' </summary>
    Public Property Ctx() As ContextoCarga
        Get
            Return _ctx
        End Get
        Set(ByVal Value As ContextoCarga)
            _ctx = Value
        End Set
    End Property


    Private _campos As New List(Of Campo)

    ''' <summary>
    ''' Es la coleccion de todos los campos que contiene la BD
    ''' </summary>
    Public Property Campos() As List(Of Campo)
        Get
            Return _campos
        End Get
        Set(ByVal Value As List(Of Campo))
            _campos = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the first CampoSecuencia or CampoAutonumerico in Campos order, or Nothing if there
    ''' is none. The Llave property is not consulted.
    ''' </summary>
    Public Function ObtenerPK() As Campo
        For Each campo As Campo In Campos
            If TypeOf campo Is Estructura.CampoSecuencia Or TypeOf campo Is Estructura.CampoAutonumerico Then
                Return campo
            End If
        Next
        Return Nothing
    End Function
End Class
End Namespace
