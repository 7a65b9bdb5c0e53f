''' <summary>
''' Exception carrying a growing list of ErrorLogicaNegocio items; agregarException merges another
''' instance's items, and getListaErrores hands back the live list itself, not a copy.
''' </summary>
Public Class ExceptionLogicaNegocio
    Inherits Exception

    Private erroresLogicaNegocio As New ArrayList

    Public Sub New()

    End Sub

    Public Sub agregarError(ByVal errorLN As ErrorLogicaNegocio)
        erroresLogicaNegocio.Add(errorLN)
    End Sub

    Public Function getListaErrores() As ArrayList
        Return erroresLogicaNegocio
    End Function

    Public Sub agregarException(ByVal exln As ExceptionLogicaNegocio)
        erroresLogicaNegocio.AddRange(exln.getListaErrores())
    End Sub

End Class
