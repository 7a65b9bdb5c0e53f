Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
  ''' <summary>
  ''' ActualizarAlternativaTratamiento has no As clause, so it returns Object. It runs its update on
  ''' the caller's IDataBase.
  ''' </summary>
  Public Interface IDaoAlternativaTratamiento

#Region "Consultar"

    Function ConsultarAlternativaTratamiento(ByVal idEmpresa As Int32) As DsAlternativaTratamiento

#End Region

#Region "Actualizar"
    ''' <summary>
    ''' Actualiza una Alternativa de Tratamiento en la tabla CONF_ALTERNATIVA_TTO
    ''' </summary>
    ''' <param name="fila"> fila alternativa tratamiento con la información a actualizar</param>
    Function ActualizarAlternativaTratamiento(ByVal fila As DsAlternativaTratamiento.TblAlternativaTratamientoRow, ByVal db As IDataBase)

#End Region

    ''' <summary>
    ''' Here the description comes after idEmpresa.
    ''' </summary>
    Function ConsultarAlternativaTratamientoPordescripcionAlternativaTratamientoAndidEmpresa(ByVal idEmpresa As Int32, ByVal descripcion As String) As DsAlternativaTratamiento

    End Interface
End Namespace
