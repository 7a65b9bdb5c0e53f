' Models one node of a process state tree and records, per case instance, the status of that node
' in a history store. Nodes link two ways: Siguiente chains siblings in order, and Hijos holds
' children whose Padre points back. Searches and status changes therefore walk right along the
' chain, down into children and up to ancestors. Each Poner method writes through DaoProceso with
' the caller's IDataBase, inserting a history row on first use and updating it afterwards.
' Ordering between nodes comes from the dot-separated hierarchy code given to CrearJerarquia,
' which must be called before Menor or EsArgumentoPadreOAbuelo.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace MaquinaDeEstados
    Public Class Estado

#Region "Atributos"
        ''' <summary>
        ''' Next sibling at the same level; Nothing marks the last state of its chain, which
        ''' PonerPadreTerminadoSiEsteNoTieneSiguiente treats as the end of the parent's work.
        ''' </summary>
        Private _siguiente As Estado

        Private _nombre As String
        Private _idEstado As Integer
        ''' <summary>
        ''' Id of the state to alert when this one is finished; ActualizarEstadoInstancia resolves
        ''' it with BuscarEstadoPorId and treats values of 0 or less as no alert.
        ''' </summary>
        Private _idSiguientePendiente As Integer
        Private _padre As Estado
        ''' <summary>
        ''' Optional states do not hold the parent open when deciding whether it is finished, and
        ''' when an optional state changes only optional later states are reset to Pendiente.
        ''' </summary>
        Private _opcional As Boolean
        Private _opcionalPeroSiIngresaObliatorio As Boolean
        Private _imagen As String
        Private _destino As String
        Private _nombreDestino As String
        ''' <summary>
        ''' Owning process; its IdProceso is written on the first history insert, so it must be set
        ''' before any Poner method runs for a new instance.
        ''' </summary>
        Private _proceso As Proceso
        Private _hijos As List(Of Estado)

        ''' <summary>
        ''' Segments of the hierarchy code, e.g. "1.2.3" becomes {"1","2","3"}; stays Nothing until
        ''' CrearJerarquia is called.
        ''' </summary>
        Private vectorJerarquia As String()
#End Region

#Region "Propiedades"
        Public Property Siguiente() As Estado
            Get
                Return _siguiente
            End Get
            Set(ByVal Value As Estado)
                _siguiente = Value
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

        Public Property IdEstado() As Integer
            Get
                Return _idEstado
            End Get
            Set(ByVal Value As Integer)
                _idEstado = Value
            End Set
        End Property

        Public Property IdSiguientePendiente() As Integer
            Get
                Return _idSiguientePendiente
            End Get
            Set(ByVal Value As Integer)
                _idSiguientePendiente = Value
            End Set
        End Property

        Public Property Padre() As Estado
            Get
                Return _padre
            End Get
            Set(ByVal Value As Estado)
                _padre = Value
            End Set
        End Property

        Public Property Opcional() As Boolean
            Get
                Return _opcional
            End Get
            Set(ByVal Value As Boolean)
                _opcional = Value
            End Set
        End Property

        Public Property OpcionalPeroSiIngresaObliatorio() As Boolean
            Get
                Return _opcionalPeroSiIngresaObliatorio
            End Get
            Set(ByVal Value As Boolean)
                _opcionalPeroSiIngresaObliatorio = Value
            End Set
        End Property

        Public Property Imagen() As String
            Get
                Return _imagen
            End Get
            Set(ByVal Value As String)
                _imagen = Value
            End Set
        End Property

        Public Property Destino() As String
            Get
                Return _destino
            End Get
            Set(ByVal Value As String)
                _destino = Value
            End Set
        End Property

        Public Property NombreDestino() As String
            Get
                Return _nombreDestino
            End Get
            Set(ByVal Value As String)
                _nombreDestino = Value
            End Set
        End Property

        Public Property ProcesoAsociado() As Proceso
            Get
                Return _proceso
            End Get
            Set(ByVal Value As Proceso)
                _proceso = Value
            End Set
        End Property

        Public Property Hijos() As List(Of Estado)
            Get
                Return _hijos
            End Get
            Set(ByVal Value As List(Of Estado))
                _hijos = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        Public Sub New()
            ' Created here so the tree walks can iterate Hijos without a null check.
            Me._hijos = New List(Of Estado)()
        End Sub
#End Region

        ''' <summary>
        ''' Splits on dots; Menor and EsArgumentoPadreOAbuelo compare these segments by position.
        ''' </summary>
        Public Sub CrearJerarquia(ByVal cadenaJerarquia As String)
            vectorJerarquia = cadenaJerarquia.Split(New Char() {"."c})
        End Sub

        ''' <summary>
        ''' Depth-first search by exact name: this node, then everything reachable through the
        ''' Siguiente chain (with their children), then this node's own children. Returns Nothing
        ''' when no node matches. Because siblings are searched before Hijos, the first match found
        ''' wins if names repeat.
        ''' </summary>
        Public Function ObtenerEstado(ByVal nombreEstado As String) As Estado
            If Nombre = nombreEstado Then Return Me

            Dim estadoAux As Estado = Nothing
            If Not IsNothing(Siguiente) Then
                estadoAux = Siguiente.ObtenerEstado(nombreEstado)
                If Not IsNothing(estadoAux) Then Return estadoAux
            End If

            For Each hijo As Estado In Hijos
                estadoAux = hijo.ObtenerEstado(nombreEstado)
                If Not IsNothing(estadoAux) Then Return estadoAux
            Next

            Return Nothing
        End Function
        ''' <summary>
        ''' Marks this state Pendiente for the instance. ObtenerIdHistoricoInstancia returns 0 when
        ''' no history row exists for the instance and state, and in that case a row is inserted
        ''' with the process id. Otherwise the existing row is updated, so repeated calls keep a
        ''' single row.
        ''' </summary>
        Public Sub PonerPendiente(ByVal idInstancia As Integer, ByVal db As IDataBase)

            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim idHistorialInstancia As Integer = daoProceso.ObtenerIdHistoricoInstancia(idInstancia, IdEstado, db)

            If idHistorialInstancia = 0 Then
                daoProceso.InsertarHistoricoProceso(idInstancia, ProcesoAsociado.IdProceso, IdEstado, EstadoPosible.Pendiente, db)
            Else
                daoProceso.ActualizarHistoricoProceso(idHistorialInstancia, EstadoPosible.Pendiente, db)
            End If
        End Sub

        ''' <summary>
        ''' Same insert-or-update pattern as PonerPendiente, with status EnEstudio.
        ''' </summary>
        Public Sub PonerEnEstudio(ByVal idInstancia As Integer, ByVal db As IDataBase)
            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim idHistorialInstancia As Integer = daoProceso.ObtenerIdHistoricoInstancia(idInstancia, IdEstado, db)

            If idHistorialInstancia = 0 Then
                daoProceso.InsertarHistoricoProceso(idInstancia, ProcesoAsociado.IdProceso, IdEstado, EstadoPosible.EnEstudio, db)
            Else
                daoProceso.ActualizarHistoricoProceso(idHistorialInstancia, EstadoPosible.EnEstudio, db)
            End If
        End Sub

        ''' <summary>
        ''' Same insert-or-update pattern, with status Terminado; parents are not touched here, see
        ''' PonerPadreTerminadoSiEsteNoTieneSiguiente.
        ''' </summary>
        Public Sub PonerTerminado(ByVal idInstancia As Integer, ByVal db As IDataBase)
            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim idHistorialInstancia As Integer = daoProceso.ObtenerIdHistoricoInstancia(idInstancia, IdEstado, db)

            If idHistorialInstancia = 0 Then
                daoProceso.InsertarHistoricoProceso(idInstancia, ProcesoAsociado.IdProceso, IdEstado, EstadoPosible.Terminado, db)
            Else
                daoProceso.ActualizarHistoricoProceso(idHistorialInstancia, EstadoPosible.Terminado, db)
            End If
        End Sub

        ''' <summary>
        ''' Marks every ancestor Pendiente whatever its current status, climbing until a node with
        ''' no Padre.
        ''' </summary>
        Public Sub PonerPadrePendiente(ByVal idInstancia As Integer, ByVal db As IDataBase)
            If Not IsNothing(Padre) Then
                Padre.PonerPendiente(idInstancia, db)
                Padre.PonerPadrePendiente(idInstancia, db)
            End If
        End Sub

        ''' <summary>
        ''' Climbs ancestors but only rewrites those recorded as Indefinido or Terminado. The climb
        ''' stops at the first ancestor already Pendiente or EnEstudio, since the recursive call
        ''' sits inside the check. Example: a child is reopened while its parent is Terminado and
        ''' its grandparent is EnEstudio; the parent becomes Pendiente and the grandparent is left
        ''' EnEstudio.
        ''' </summary>
        Public Sub PonerPadrePendienteOEnEstudio(ByVal idInstancia As Integer, ByVal db As IDataBase)
            If Not IsNothing(Padre) Then
                Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
                Dim estadoPadre As EstadoPosible = daoProceso.ObtenerEstadoHistoricoInstancia(idInstancia, Padre.IdEstado, db)
                If estadoPadre = EstadoPosible.Indefinido Or estadoPadre = EstadoPosible.Terminado Then
                    Padre.PonerPendiente(idInstancia, db)
                    Padre.PonerPadrePendienteOEnEstudio(idInstancia, db)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Propagates completion upward. With no Siguiente, the parent is finished. A mandatory
        ''' state with later siblings still finishes the parent when all those siblings are
        ''' optional. Example: in chain A(mandatory)→B(optional)→C(optional), finishing A marks the
        ''' parent Terminado and the check repeats one level up. An optional state that has a
        ''' Siguiente changes nothing.
        ''' </summary>
        Public Sub PonerPadreTerminadoSiEsteNoTieneSiguiente(ByVal idInstancia As Integer, ByVal db As IDataBase)
            If Not IsNothing(Me.Padre) And IsNothing(Me.Siguiente) Then
                Me.Padre.PonerTerminado(idInstancia, db)
                Me.Padre.PonerPadreTerminadoSiEsteNoTieneSiguiente(idInstancia, db)
            ElseIf Not IsNothing(Me.Padre) And Me.Opcional = False Then
                Dim estadoSiguiente As Estado = Me.Siguiente
                Dim encontroObligatorio As Boolean = False
                ' Stops at the first mandatory later sibling; if there is none, the loop runs to
                ' the end of the chain.
                While Not IsNothing(estadoSiguiente) And encontroObligatorio = False
                    If estadoSiguiente.Opcional = False Then
                        encontroObligatorio = True
                    End If
                    estadoSiguiente = estadoSiguiente.Siguiente
                End While
                If encontroObligatorio = False Then
                    Me.Padre.PonerTerminado(idInstancia, db)
                    Me.Padre.PonerPadreTerminadoSiEsteNoTieneSiguiente(idInstancia, db)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Compares hierarchy codes segment by segment as strings: the first differing segment
        ''' decides, and when the other code runs out first this one counts as lower. Examples:
        ''' "1.2" vs "1.3" gives True; "1.2.1" vs "1.2" gives True; "1.2" vs "1.2.1" and equal codes
        ''' give False. ObtenerEstadosSiguientes calls it on the current state to pick later states.
        ''' </summary>
        Public Function Menor(ByVal otroEstado As Estado) As Boolean
            Dim index As Integer = 0
            For Each ht As String In vectorJerarquia
                If index < otroEstado.vectorJerarquia.Length Then
                    If ht < otroEstado.vectorJerarquia(index) Then Return True
                    If ht > otroEstado.vectorJerarquia(index) Then Return False
                Else
                    Return True
                End If
                index += 1
            Next
            Return False
        End Function

        Public Function EsArgumentoPadreOAbuelo(ByVal otroEstado As Estado) As Boolean
            Dim index As Integer = 0
            For Each ht As String In otroEstado.vectorJerarquia
                If index < vectorJerarquia.Length Then
                    If ht <> vectorJerarquia(index) Then Return False
                Else
                    Return False
                End If
                index += 1
            Next
            Return True
        End Function

        ''' <summary>
        ''' Reads the stored status for this state and instance, with no adjustment for children.
        ''' </summary>
        Public Function ObtenerEstadoActual(ByVal idInstancia As Integer, ByVal db As IDataBase) As EstadoPosible
            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim estado As EstadoPosible = daoProceso.ObtenerEstadoHistoricoInstancia(idInstancia, Me.IdEstado, db)
            Return estado
        End Function

        ''' <summary>
        ''' Unlike ObtenerEstadoActual, a child in study only changes the returned value; the stored
        ''' status stays Pendiente.
        ''' </summary>
        Public Function ObtenerEstadoActualPresentacion(ByVal idInstancia As Integer, ByVal db As IDataBase) As EstadoPosible
            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim estado As EstadoPosible = daoProceso.ObtenerEstadoHistoricoInstancia(idInstancia, Me.IdEstado, db)

            'Si el estado esta pendiente, hay que porbar si su estado es SET, es decir, si tiene hijos que esten en estado enEstudio
            If estado = EstadoPosible.Pendiente And Me.Hijos.Count > 0 Then
                Dim enEstudio As Boolean = False
                enEstudio = EstaEnEstudio(idInstancia, Me.Hijos(0), db)
                If enEstudio = True Then estado = EstadoPosible.EnEstudio
            End If
            Return estado
        End Function

        ''' <summary>
        ''' Checks est, then its first child (and through the Siguiente links, all of its children),
        ''' then est's later siblings.
        ''' </summary>
        Private Function EstaEnEstudio(ByVal idInstancia As Integer, ByVal est As Estado, ByVal db As IDataBase) As Boolean
            Dim daoProceso As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim estado As EstadoPosible = daoProceso.ObtenerEstadoHistoricoInstancia(idInstancia, est.IdEstado, db)

            'Si el estado esta enEstudio retornamos true
            If estado = EstadoPosible.EnEstudio Then Return True

            '/Si es hoja y esta indefinido o pendiente, no esta en estudio
            Dim enEstudio As Boolean = False
            ' Children of a Terminado state are not examined, so only its later siblings can still
            ' make the result True.
            If est.Hijos.Count > 0 And estado <> EstadoPosible.Terminado Then
                enEstudio = EstaEnEstudio(idInstancia, est.Hijos(0), db)
            End If
            If enEstudio = True Then Return enEstudio

            'si el estado esta terminado y decendiente suyo esta en estudio, ptoginamos a su hermano
            Return Not IsNothing(est.Siguiente) AndAlso EstaEnEstudio(idInstancia, est.Siguiente, db)

        End Function

    End Class
End Namespace
