' Holds one process definition: its id and name, the initial state that roots the tree of states,
' and a dictionary of every state keyed by name. Name searches walk the tree from the initial
' state, while id searches and ObtenerEstadosSiguientes use the dictionary. A state must therefore
' be both linked into the tree and added with AgregarEstado to be found by all of them.
Namespace MaquinaDeEstados
    Public Class Proceso
        Private _estadoInicial As Estado
        Private _nombre As String
        Private _idProceso As Integer
        Private _estados As Dictionary(Of String, Estado)

        Public Property EstadoInicial() As Estado
            Get
                Return _estadoInicial
            End Get
            Set(ByVal Value As Estado)
                _estadoInicial = Value
            End Set
        End Property

        Public Property Nombre() As String
            Get
                Return _nombre
            End Get
            Set(ByVal Value As String)
                _nombre = Value
            End Set
        End Property

        Public Property IdProceso() As Integer
            Get
                Return _idProceso
            End Get
            Set(ByVal Value As Integer)
                _idProceso = Value
            End Set
        End Property

        Public ReadOnly Property Estados() As Dictionary(Of String, Estado)
            Get
                Return _estados
            End Get

        End Property

        ''' <summary>
        ''' Keys by the state's current Nombre; a second state with the same name makes
        ''' Dictionary.Add throw ArgumentException.
        ''' </summary>
        Public Sub AgregarEstado(ByVal value As Estado)
            _estados.Add(value.Nombre, value)
        End Sub

        Public Sub New()
            _estados = New Dictionary(Of String, Estado)()

        End Sub

        ''' <summary>
        ''' Fails with NullReferenceException when EstadoInicial is not set.
        ''' </summary>
        Public Function ObtenerEstado(ByVal nombreEstado As String)
            Return Me.EstadoInicial.ObtenerEstado(nombreEstado)
        End Function

        ''' <summary>
        ''' Linear scan returning the first match, or Nothing when no state has that id.
        ''' </summary>
        Public Function BuscarEstadoPorId(ByVal IdEstado As Integer) As Estado
            For Each estado As KeyValuePair(Of String, Estado) In _estados
                If estado.Value.IdEstado = IdEstado Then Return estado.Value
            Next
            Return Nothing
        End Function
    End Class
End Namespace
