' Declares the contract for planning an audit: loading a company's current plan for an audit type,
' opening a new plan, and filling it with selected objectives, activities, scope, auditors, a
' schedule and its total hours. It also covers catalogue upkeep for audit objectives, chapters and
' norms. Plan contents are saved either by plan id or as typed datasets, and several saves return
' an Integer.
Imports Com.Alvozo.Datos
Namespace PlaneacionAuditoria
Public Interface IPlaneacionAuditoria

    Function CargarAuditoriaActual(ByVal idEmpresa As Integer, ByVal tipoAuditoria As Integer) As DsPlanAuditoria
    ''' <summary>
    ''' Takes the current plan dataset, as loaded by CargarAuditoriaActual, and returns an Integer.
    ''' </summary>
    Function AbrirNuevaAuditoria(ByVal auditoriaActual As DsPlanAuditoria) As Integer

    'Funciones de gestión de Objetivos
    Function ConsultarObjetivosAuditoriaPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(ByVal descripcionObjetivoAud As String, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAuditoriaPorId(ByVal idObjetivoAuditoria As Integer) As DsObjetivoAuditoria
    Function GuardarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria) As Integer

    Function ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(ByVal idEmpresa As Integer, idPlanAuditoria As Integer) As DsObjetivoAuditoria
    Function ConsultarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer) As DsPlanAuditoria

    Sub GuardarObjetivosSeleccionadosParaAuditoria(ByVal dsObjetivosAuditoria As DsPlanAuditoriaObjetivo)
    Sub GuardarActividadesSeleccionadasParaAuditoria(ByVal dsActividadesAuditoria As DsActividadAuditoria)
    Sub GuardarAlcanceAuditoria(idPlanAuditoria As Integer, alcance As String)
    Sub GuardarAuditoresSeleccionadosParaAuditoria(ByVal dsAuditores As DsAuditorPlanAuditoria)
    Sub GuardarCronogramaAuditoria(ByVal dsCronograma As DsCronogramaAuditoria)
    ''' <summary>
    ''' The total hours are passed as a plain integer for a plan id, separately from the
    ''' DsCronogramaAuditoria saved by GuardarCronogramaAuditoria.
    ''' </summary>
    Sub GuardarTotalHorasCronograma(idPlanAuditoria As Integer, horaTotal As Integer)
    Function ConsultarAuditoresParaAuditoriaPorEmpresa(ByVal idEmpresa As Integer, idPlanAuditoria As Integer) As DsAuditorPlanAuditoria
    Function ConsultarCronogramaAuditoria(ByVal idPlanAuditoria As Integer) As DsCronogramaAuditoria

    'Consultar datos para la visualización de consigna
    Function ConsultarActividadesSeleccionadasParaAuditoria(tipoAuditoria As Integer) As DsActividadAuditoria
    ''' <summary>
    ''' Selected objectives are read by plan id, whereas the selected activities just above are read
    ''' by audit type.
    ''' </summary>
    Function ConsultarObjetivosAudSeleccionados(idPlanAuditoria As Integer) As DsObjetivoAuditoria

    'Gestión de capitulo
    Function ConsultarCapitulosPorEmpresa(ByVal idEmpresa As Integer) As DsCapitulo
    Function ConsultarCapituloPorId(ByVal idCapitulo As Integer) As DsCapitulo
    Function GuardarCapitulo(ByVal capitulo As DsCapitulo) As Integer
    Function BuscarCapituloPorIdentificador(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As DsCapitulo
    Function BuscarCapituloPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo
    ''' <summary>
    ''' Chapter types are listed with no company or audit-type filter.
    ''' </summary>
    Function ConsultarTipoCapitulos() As DsTipoCapitulo

    'Gestion de Norma
    Function ConsultarNormasPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsNorma
    ''' <summary>
    ''' The norm queries, and the chapter query below, take an extra integer named opcion besides
    ''' the company id; GuardarNorma takes only the dataset.
    ''' </summary>
    Function BuscarNormaPorIdentificadorAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal idNorma As Integer, ByVal opcion As Integer) As DsNorma
    Function BuscarNormaPorDescripcionAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal descripcionNorma As String, ByVal opcion As Integer) As DsNorma
    Function ConsultarCapitulosPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsCapitulo
    Function GuardarNorma(ByVal norma As DsNorma) As Integer

End Interface
End Namespace
