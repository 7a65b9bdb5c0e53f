Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
   ''' <summary>
   ''' Impacted assets per company. GuardarActivoImpactado and EliminarActivoImpactado take the
   ''' caller's IDataBase so they can commit or roll back with related writes. The lookups do not
   ''' take it.
   ''' </summary>
   Public Interface IDaoActivoImpactado

#Region "Guardar"

      ''' <summary>
      ''' Inserta los datos de un nuevo activo, que se encuentra sin asociar, en la tabla ACT_IMPACTADO
      ''' </summary>
      ''' <param name="activoImpactado">Dataset activoImpactado con los datos a guardar</param>
      ''' <returns>Identificador del activo guardado</returns>
      Function GuardarActivoImpactado(ByVal activoImpactado As DsActivoImpactado, ByVal db As IDataBase) As Int32

#End Region

#Region "Consultar"

      ''' <summary>
      ''' Consulta un activo dado su identificador
      ''' </summary>
      ''' <param name="idActivo">identificador del activo</param>
      ''' <returns>Datset activo con la información retornada</returns>
      Function ConsultarActivoImpactadoPoridActivo(ByVal idActivo As Int32) As DsActivoImpactado

      ''' <summary>
      ''' Consulta los activos impactados asociados a la empresa
      ''' </summary>
      ''' <param name="idEmpresa">Identificador de la empresa</param>
      ''' <returns>Dataset de activoImpactado</returns>
      Function ConsultarActivoImpactadoPoridEmpresa(ByVal idEmpresa As Int32) As DsActivoImpactado

      ''' <summary>
      ''' Consulta Activos Impactados que coinciden con el nombre digitado
      ''' </summary>
      ''' <param name="idEmpresa">Identificador de la empresa</param>
      ''' <param name="descripcionActivo">Nombre del activo Digitado</param>
      ''' <returns>Dataset de activoImpactado</returns>
      Function ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(ByVal idEmpresa As Int32, ByVal descripcionActivo As String) As DsActivoImpactado

      ''' <summary>
      ''' Consulta un activo dado su identificador
      ''' </summary>
      ''' <param name="idActivo">identificador del activo</param>
      ''' <param name="idEmpresa">Identificador de la empresa</param>
      ''' <returns>Datset activo con la información retornada</returns>
      Function ConsultarActivoImpactadoPoridActivoAndidEmpresa(ByVal idActivo As Int32, ByVal idEmpresa As Int32) As DsActivoImpactado
      ''' <summary>
      ''' Elimina el activo dado su identificador
      ''' </summary>
      ''' <param name="id">Identificador del Activo Impactado</param>
      Sub EliminarActivoImpactado(ByVal id As Int32, ByVal db As IDataBase)

      ''' <summary>
      ''' Verifica la existencia de un activo en la tabla EAM_ACT_IMPACTADO
      ''' </summary>
      ''' <param name="id">identificador del activo</param>
      ''' <returns>retorna un entero seun la columna consultada</returns>
      Function ContarActivoImpactadoEnEstudioAmenazaActivo(ByVal id As Int32) As Int32
#End Region

   End Interface
End Namespace
