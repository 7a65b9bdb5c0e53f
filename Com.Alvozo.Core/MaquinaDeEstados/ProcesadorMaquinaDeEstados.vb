' Entry point for the state machine. Process definitions are loaded once into a shared dictionary
' keyed by process name, and every other member resolves a process and a state by name from it,
' throwing ArgumentException when either is missing. CargarMaquinaDeEstados must run first; until
' then the dictionary is Nothing and any lookup fails. Status changes for a case instance go
' through the Estado methods, which write history rows through DaoProceso on the caller's
' IDataBase. ActualizarEstadoInstancia spreads each change to later states and to ancestors.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace MaquinaDeEstados
    Public Class ProcesadorMaquinaDeEstados

        ''' <summary>
        ''' Shared by all callers; CargarMaquinaDeEstados replaces it as a whole, and
        ''' ObtenerDatosEstado hands out the Estado objects inside it directly.
        ''' </summary>
        Shared _procesos As Dictionary(Of String, Proceso)

#Region "Metodos publicos"

        ''' <summary>
        ''' Reloads every process definition from the database, discarding the previous dictionary.
        ''' </summary>
        Public Shared Sub CargarMaquinaDeEstados()
            Dim dao As DaoProceso = New DaoProceso()
            _procesos = dao.ObtenerProcesos()
        End Sub

        ''' <summary>
        ''' Creates a new case by marking the first leaf under the process's initial state as
        ''' Pendiente, then every ancestor of that leaf.
        ''' </summary>
        Public Shared Sub CrearInstancia(ByVal idInstancia As Integer, _
                                         ByVal nombreProceso As String, _
                                         ByVal db As IDataBase)
            Dim proceso As Proceso = Nothing
            _procesos.TryGetValue(nombreProceso, proceso)
            If IsNothing(proceso) Then Throw New ArgumentException(String.Format("El proceso {0} no existe", nombreProceso))

            Dim estadoInicial As Estado = proceso.EstadoInicial
            If IsNothing(estadoInicial) Then Throw New ArgumentException("El estado inicial no existe")
            ' Descends through first children only. Example: initial state E has children E1 and
            ' E2, and E1 has child E1a; E1a is the leaf marked.
            While estadoInicial.Hijos.Count > 0
                estadoInicial = estadoInicial.Hijos(0)
            End While

            estadoInicial.PonerPendiente(idInstancia, db)
            estadoInicial.PonerPadrePendiente(idInstancia, db)
        End Sub


        ''' <summary>
        ''' Applies a status to a state and spreads it. Pendiente and EnEstudio both reset to
        ''' Pendiente the later states already present in the instance history: all of them when the
        ''' state is mandatory, only the optional ones when it is optional. Only Pendiente also
        ''' reopens ancestors. Terminado alerts the configured follow-up state and closes ancestors
        ''' when nothing mandatory remains. Any other code changes nothing after the lookups.
        ''' </summary>
        Public Shared Sub ActualizarEstadoInstancia(ByVal idInstancia As Integer, _
                                         ByVal nombreProceso As String, _
                                         ByVal nombreEstado As String, _
                                         ByVal codigoEstado As EstadoPosible, _
                                         ByVal db As IDataBase)

            Dim proceso As Proceso = Nothing
            _procesos.TryGetValue(nombreProceso, proceso)
            If IsNothing(proceso) Then Throw New ArgumentException(String.Format("El proceso {0} no existe", nombreProceso))

            Dim estado As Estado = proceso.ObtenerEstado(nombreEstado)
            If IsNothing(estado) Then Throw New ArgumentException(String.Format("El estado {0} no existe", nombreEstado))

            If codigoEstado = EstadoPosible.Pendiente Then
                estado.PonerPendiente(idInstancia, db)
                ' Collected after the state is marked, but the state itself is never included
                ' because Menor returns False for an equal code.
                Dim estadosSiguientes As List(Of Estado) = ObtenerEstadosSiguientes(idInstancia, proceso, estado, db)
                estado.PonerPadrePendienteOEnEstudio(idInstancia, db)
                If estado.Opcional = False Then
                    For Each estadoActual As Estado In estadosSiguientes
                        estadoActual.PonerPendiente(idInstancia, db)
                    Next
                Else
                    For Each estadoActual As Estado In estadosSiguientes
                        If estadoActual.Opcional = True Then
                            estadoActual.PonerPendiente(idInstancia, db)
                        End If
                    Next
                End If

            ElseIf codigoEstado = EstadoPosible.EnEstudio Then
                estado.PonerEnEstudio(idInstancia, db)
                Dim estadosSiguientes As List(Of Estado) = ObtenerEstadosSiguientes(idInstancia, proceso, estado, db)
                If estado.Opcional = False Then
                    For Each estadoActual As Estado In estadosSiguientes
                        estadoActual.PonerPendiente(idInstancia, db)
                    Next
                Else
                    For Each estadoActual As Estado In estadosSiguientes
                        If estadoActual.Opcional = True Then
                            estadoActual.PonerPendiente(idInstancia, db)
                        End If
                    Next
                End If

            ElseIf codigoEstado = EstadoPosible.Terminado Then
                estado.PonerTerminado(idInstancia, db)
                ' A value of 0 or less means no follow-up state is configured.
                If estado.IdSiguientePendiente > 0 Then
                    ' Si el estado actual es opcional y su padre es pendiente, la alerta Siguiente estado obligatorio pendiente se pone en este paso
                    ' Si el estado actual es obligatorio, la alerta de siguiente estado obligatorio pendiente se pone indefectiblemente
                    Dim estadoAAlertar As Estado = proceso.BuscarEstadoPorId(estado.IdSiguientePendiente)

                    ' The follow-up state is reopened together with its ancestors before checking
                    ' whether it is optional.
                    estadoAAlertar.PonerPendiente(idInstancia, db)
                    estadoAAlertar.PonerPadrePendienteOEnEstudio(idInstancia, db)
                    ' An optional follow-up does not satisfy the alert, so the
                    ' IdSiguientePendiente links are followed, reopening each state and its
                    ' ancestors. This continues until a mandatory state has been reopened or
                    ' BuscarEstadoPorId finds no match. The first pass repeats the calls just made
                    ' on the same state. Example: optional B links to optional C, which links to
                    ' mandatory D; B, C and D all become Pendiente.
                    If estadoAAlertar.Opcional Then
                        Dim siguienteEstadoObligatorioPendiente As Estado = Nothing
                        While Not IsNothing(estadoAAlertar) And IsNothing(siguienteEstadoObligatorioPendiente)
                            estadoAAlertar.PonerPendiente(idInstancia, db)
                            estadoAAlertar.PonerPadrePendienteOEnEstudio(idInstancia, db)

                            If estadoAAlertar.Opcional = False Then
                                siguienteEstadoObligatorioPendiente = estadoAAlertar
                            End If
                            estadoAAlertar = proceso.BuscarEstadoPorId(estadoAAlertar.IdSiguientePendiente)
                        End While
                    End If
                End If
                ' Runs whether or not an alert was raised, so ancestors are closed after the
                ' follow-ups are reopened.
                estado.PonerPadreTerminadoSiEsteNoTieneSiguiente(idInstancia, db)
            End If
        End Sub

        ''' <summary>
        ''' Returns the states recorded in the instance's history whose hierarchy code ranks after
        ''' the current one by Menor, in row order.
        ''' </summary>
        Private Shared Function ObtenerEstadosSiguientes(ByVal IdInstancia As Integer, _
                                     ByVal proceso As Proceso, _
                                     ByVal estadoActual As Estado, _
                                     ByVal db As IDataBase) As List(Of Estado)

            Dim ret As New List(Of Estado)

            Dim dao As DaoProceso = DaoProceso.ObtenerInstancia()
            Dim estadoHistorico As DataTable = dao.ObtenerEstadoHistoricos(IdInstancia, proceso.IdProceso, db)
            Dim nombreEstado As String
            For Each rowEstadoHistorico As DataRow In estadoHistorico.Rows
                nombreEstado = CStr(rowEstadoHistorico.Item("nombre"))

                Try
                    ' Each history row's name must be a key of proceso.Estados; a missing name
                    ' raises KeyNotFoundException, rethrown below with the same message and the
                    ' original as inner exception.
                    Dim estado As Estado = proceso.Estados(nombreEstado)
                    If estadoActual.Menor(estado) Then
                        ret.Add(estado)
                    End If

                Catch ex As Exception
                    Throw New Exception(ex.Message, ex)
                End Try
            Next

            Return ret
        End Function
        ''' <summary>
        ''' Returns the definition object held in the shared dictionary, so changes made by the
        ''' caller are seen by every other caller.
        ''' </summary>
        Public Shared Function ObtenerDatosEstado(ByVal nombreProceso As String, ByVal nombreEstado As String) As Estado

            Dim proceso As Proceso = Nothing
            _procesos.TryGetValue(nombreProceso, proceso)
            If IsNothing(proceso) Then Throw New ArgumentException(String.Format("El proceso {0} no existe", nombreProceso))

            Dim estado As Estado = proceso.ObtenerEstado(nombreEstado)
            If IsNothing(estado) Then Throw New ArgumentException(String.Format("El estado {0} no existe", nombreEstado))

            Return estado
        End Function
        ''' <summary>
        ''' Reports the display status, so a Pendiente state with a child subtree in study comes
        ''' back as EnEstudio.
        ''' </summary>
        Public Shared Function ObtenerEstadoInstancia(ByVal idInstancia As Integer, _
                                         ByVal nombreProceso As String, _
                                         ByVal nombreEstado As String, _
                                         ByVal db As IDataBase) As EstadoPosible
            Dim proceso As Proceso = Nothing
            _procesos.TryGetValue(nombreProceso, proceso)
            If IsNothing(proceso) Then Throw New ArgumentException(String.Format("El proceso {0} no existe", nombreProceso))

            Dim estado As Estado = proceso.ObtenerEstado(nombreEstado)
            If IsNothing(estado) Then Throw New ArgumentException(String.Format("El estado {0} no existe", nombreEstado))

            Return estado.ObtenerEstadoActualPresentacion(idInstancia, db)
        End Function

#End Region

    End Class
End Namespace
