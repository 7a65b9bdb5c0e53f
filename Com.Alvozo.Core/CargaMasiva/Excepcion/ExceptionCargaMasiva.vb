Namespace CargaMasiva.Excepcion
''' <summary>
''' Esta clase contiene el detalle acumulado de un reporte final de la carga masiva
''' </summary>
Public Class ExceptionCargaMasiva
    Inherits Exception

    ''' <summary>
    ''' Accumulated errors. They are raised together as one exception instead of stopping at the
    ''' first.
    ''' </summary>
    Private erroresLogicaNegocio As ArrayList

    ''' <summary>
    ''' Crea un contenedor de objeto ErrorCargaMasiva
    ''' </summary>
    Public Sub New()
        MyBase.New()
        erroresLogicaNegocio = New ArrayList()
    End Sub


    ''' <summary>
    ''' Agrega un nuevo objeto ErrorcargaMasiva a la colección de errores
    ''' </summary>
    ''' <param name="errorLN">Objeto ErrorCargaMasiva a agregar en la colección</param>
    Public Sub agregarError(ByVal errorLN As ErrorCargaMasiva)
        erroresLogicaNegocio.Add(errorLN)
    End Sub

    ''' <summary>
    ''' Devuelve la lista de objetos ErrorCargaMasiva
    ''' </summary>
    Public Function getListaErrores() As ArrayList
        ' Returns the live list, not a copy, so changes the caller makes show up in this
        ' exception.
        Return erroresLogicaNegocio
    End Function

    ''' <summary>
    ''' Se utiliza para agrupar una exception dentro de otra
    ''' </summary>
    Public Sub agregarException(ByVal exln As ExceptionCargaMasiva)
        ' Appends the other exception's errors to this one. Passing Nothing throws.
        erroresLogicaNegocio.AddRange(exln.getListaErrores)
    End Sub

End Class

End Namespace
