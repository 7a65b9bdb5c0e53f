Namespace MaquinaDeEstados
    ''' <summary>
    ''' Estado treats Indefinido like Terminado when deciding whether to reopen a parent.
    ''' </summary>
    Public Enum EstadoPosible
        ''' <summary>
        ''' Zero, so an enum field or variable that is never assigned holds this value;
        ''' NotAvailable, Ninguno and NoDisponible are this same value.
        ''' </summary>
        Indefinido = 0
        Pendiente = 1
        EnEstudio = 2
        ''' <summary>
        ''' Each alias set to Terminado is the same number 3, so every check against Terminado in
        ''' Estado also matches Omitida, Cerrado and the rest, and ToString on 3 may return any of
        ''' these names.
        ''' </summary>
        Terminado = 3
        Finalizado = Terminado
        EstadoTerminado = Terminado
        Iniciado = EnEstudio
        EnProceso = EnEstudio
        Finalizada = Terminado
        Omitida = Terminado
        Disponible = Pendiente
        EstadoEnEjecucion = EnEstudio
        EnEjecucion = EnEstudio
        TerminoEstado = Terminado
        Completada = Terminado
        Completado = Terminado
        NotAvailable = Indefinido
        Realizado = Terminado
        Terminada = Terminado
        Completo = Terminado
        EnProgreso = EnEstudio
        Cerrado = Terminado
        Creado = Pendiente
        Inhabilitado = Terminado
        ConInformacion = Terminado
        EN_CURSO = EnEstudio
        ''' <summary>
        ''' Values 6, 8, 9, 10 and 11 match no branch in ActualizarEstadoInstancia, so passing one
        ''' records nothing. As a parent's status, they also stop PonerPadrePendienteOEnEstudio from
        ''' climbing.
        ''' </summary>
        NoAplica = 6
        NoIniciado = Pendiente
        Visto = Terminado
        EN_PROGRESO = EnEstudio
        En_Proceso = EnEstudio
        FinalizadoYEnviado = Terminado
        FinalizadoYRevisado = Terminado
        Ninguno = Indefinido
        NoDisponible = Indefinido
        RevisionTerminado = Terminado
        SolicitudInhabilitarEstado = EnEstudio
        Abierta = EnEstudio
        AprobadoUno = 8
        Diagramado = Terminado
        EnRuta = EnEstudio
        EstadoCompleto = Terminado
        Habilitado = Pendiente
        InProgress = EnEstudio
        Inicial = Pendiente
        Inicio = Pendiente
        PuedeReingresar = Terminado
        TareaProgreso = EnEstudio
        Bloqueado = 9
        En_position = 10
        En_potential = 11
        Procesado = Terminado
        Procesar = EnEstudio
    End Enum
End Namespace
