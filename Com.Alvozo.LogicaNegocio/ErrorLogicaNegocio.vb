''' <summary>
''' Holds one business-rule error as two plain text properties, a description and an element name;
''' ExceptionLogicaNegocio gathers these into its list.
''' </summary>
Public Class ErrorLogicaNegocio

    Private _descripcion As String

    Public Property Descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal Value As String)
            _descripcion = Value
        End Set
    End Property

    Private _nombreElemento As String

    Public Property NombreElemento() As String
        Get
            Return _nombreElemento
        End Get
        Set(ByVal Value As String)
            _nombreElemento = Value
        End Set
    End Property

End Class
