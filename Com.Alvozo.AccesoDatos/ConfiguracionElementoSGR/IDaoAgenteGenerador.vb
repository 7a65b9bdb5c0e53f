Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' Threat-generating agents, scoped by company.
    ''' </summary>
    Public Interface IDaoAgenteGenerador

#Region "Consultar"

        Function ConsultarAgenteGeneradorPoridEmpresa(ByVal idEmpresa As Int32) As DsAgenteGenerador

        Function ConsultarAgenteGeneradorPoridAgente(ByVal idAgente As Int32) As DsAgenteGenerador

        Function ConsultarAgenteGeneradorPoridEmpresaAnddescripcion(ByVal idEmpresa As Int32, ByVal descripcion As String) As DsAgenteGenerador

        Function ConsultarAgenteGeneradorPoridEmpresaAnddescripcionValidarNombre(ByVal idEmpresa As Int32, ByVal descripcion As String) As DsAgenteGenerador

        Function ConsultarAgenteGeneradorPoridAgenteAndidEmpresa(ByVal idAgente As Int32, ByVal idEmpresa As Int32) As DsAgenteGenerador

        ''' <summary>
        ''' Consulta si un agente está asociado a uno o varios segmentos
        ''' </summary>
        ''' <param name="id">identificador del agente generador</param>
        ''' <returns>retorna un entero con el número de segmentos asociados</returns>
        Function ContarAgenteGeneradorEnSegmento(ByVal id As Int32) As Int32

        ''' <summary>
        ''' Consulta si un agente está asociado a uno o varios estudios amenazas
        ''' </summary>
        ''' <param name="id">identificador del agente generador</param>
        ''' <returns>retorna un entero con el número de estudios amenazas asociados</returns>
        Function ContarAgenteGeneradorEnEstudioAmenazaAgente(ByVal id As Int32) As Int32

#End Region

#Region "Guardar"

        ''' <summary>
        ''' The Contar methods above report whether segments or threat studies still reference the
        ''' agent. Deletion and saving both take the caller's IDataBase. GuardarAgenteGenerador
        ''' writes AGENTE_GENE and CONF_ORIGEN_AMENAZA, so both inserts can commit together.
        ''' </summary>
        Sub EliminarAgente(ByVal id As Int32, ByVal db As IDataBase)

        ''' <summary>
        ''' Inserta los datos de un nuevo agente en la tabla AGENTE_GENE y CONF_ORIGEN_AMENAZA
        ''' </summary>
        ''' <param name="agenteGenerador">Dataset agente generador con la información digitada en el front</param>
        ''' <returns>retorna el id del nuevo agente</returns>
        Function GuardarAgenteGenerador(ByVal agenteGenerador As DsAgenteGenerador, ByVal db As IDataBase) As Int32

#End Region

        ''' <summary>
        ''' Company-scoped lookup by code, alongside the lookups by description.
        ''' </summary>
        Function ConsultarAgenteGeneradorPoridEmpresaAndcodigo(ByVal idEmpresa As Int32, ByVal codigo As String) As DsAgenteGenerador

        ''' <summary>
        ''' Resolves the agent from a segment id rather than an agent id.
        ''' </summary>
        Function ObtenerNombreAgentePorIdSegmento(ByVal idSegmento As Int32) As DsAgenteGenerador

    End Interface
End Namespace
