Namespace SistemaGestionRiesgos
''' <summary>
''' Interface que contiene la definicion del OBJ que ofrece el método de negocio de las Responsabilidades 
''' </summary>
Public Interface ISistemaGestionRiesgosEtapaSeis

    ''' <summary>
    ''' Método para buscar los controlesAutomaticos por idArea
    ''' </summary>
    ''' <param name="idEstudioArea"></param>
    ''' <returns>DataSet -> ds.EstudioAreaControl</returns>
    Function ConsultarControlesAutomaticosPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

    ''' <summary>
    ''' Método para buscar los controlesManuales por idArea
    ''' </summary>
    ''' <param name="idEstudioArea"></param>
    ''' <returns>DataSet -> ds.EstudioAreaControl</returns>
    Function ConsultarControlesManualesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

    ''' <summary>
    ''' Define la relación de un control y una area para la identificacion el cargo supervisor
    ''' </summary>
    ''' <param name="idEstudio"></param>
    Sub ActualizacionRelacionAreaControl(ByVal idEstudio As Integer)

    ''' <summary>
    ''' Método para buscar los cargos :Ejecutores - Cargos:Supervisores 
    ''' </summary>
    ''' <param name="idAreaSupervisora" ></param>
    ''' <returns>DataSet -> ds.Cargo</returns>
    Function ConsultarCargosSupervisores(ByVal idAreaSupervisora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo

    ''' <summary>
    ''' Método para buscar los cargos :Ejecutores - Cargos:Supervisores 
    ''' </summary>
    ''' <param name="idAreaEjecutora" ></param>
    ''' <returns>DataSet -> ds.Cargo</returns>
    Function ConsultarCargosEjecutores(ByVal idAreaEjecutora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo

    ''' <summary>
    ''' Método para guardar la identificación de los dos cargos ejecutor y supervisor
    ''' </summary>
    ''' <param name="control"></param>
    Sub GuardarCargoEjecutorYCargoSupervisor(ByVal control As DsEstudioAreaControl)

    ''' <summary>
    ''' Método para buscar los parámetros del Cargo por el idEstudioAreaControl (querystring)
    ''' </summary>
    ''' <param name="idEstudioAreaControl"></param>
    ''' <returns>DsEstudioAreaControl</returns>
    Function CargarControlPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer) As DsEstudioAreaControl

    ''' <summary>
    ''' Método para consultar que areas estan siendo determinadas en el estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns>DsEstudioArea</returns>
    Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioArea

    ''' <summary>
    ''' The print selection arrives only inside the rows of the DsEstudioArea passed in, since no
    ''' other argument carries it. Callers therefore send back area rows, such as those from
    ''' ConsultarAreasPorIdEstudio, with their selection already changed. That query shares its name
    ''' with the one-parameter version in ISistemaGestionRiesgosEtapaDos, so a class implementing
    ''' both interfaces must bind each one through its own Implements clause.
    ''' </summary>
    Sub ActualizarSeleccionImprimirDeEstudioArea(ByVal areas As DsEstudioArea)
End Interface

End Namespace
