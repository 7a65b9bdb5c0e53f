Namespace CargaMasiva.Excepcion

    ''' <summary>
    ''' Holds one load error. In the shown code only Descripcion is filled, so NombreElemento is
    ''' Nothing unless a caller sets it.
    ''' </summary>
    Public Class ErrorCargaMasiva
        ''' <summary>
        ''' Mensaje descriptivo del error
        ''' </summary>
        Private _descripcion As String

        Public Property Descripcion() As String
            Get
                Return _descripcion
            End Get
            Set(ByVal Value As String)
                _descripcion = Value
            End Set
        End Property

        ''' <summary>
        ''' Nombre del campo del archivo XML que provoco el error
        ''' </summary>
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

End Namespace
