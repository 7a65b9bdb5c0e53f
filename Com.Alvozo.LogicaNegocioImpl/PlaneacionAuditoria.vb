' Forwards the audit-planning operations declared by IPlaneacionAuditoria to five manager classes:
' GestorAuditoria for the current audit, GestorObjetivoAuditoria for objectives,
' GestorPlanAuditoria for plan contents, GestorCapitulo for chapters and GestorNorma for
' standards. Each method gets its manager through getInstance at the moment of the call and
' returns the manager's result unchanged. The class holds no fields, so no state is kept between
' calls. Arguments are not validated here, so any null, zero or unknown identifier reaches the
' manager as given.
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocioImpl.GestorPlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Each public member is bound to its interface member by an Implements clause, so a rename or
''' signature change must be made in IPlaneacionAuditoria as well.
''' </summary>
Public Class PlaneacionAuditoria
    Implements IPlaneacionAuditoria

    ''' <summary>
    ''' The data set returned here is the same type that AbrirNuevaAuditoria accepts, so the loaded
    ''' DsPlanAuditoria can be handed on to it.
    ''' </summary>
    Public Function CargarAuditoriaActual(ByVal idEmpresa As Integer, ByVal tipoAuditoria As Integer) As DsPlanAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.CargarAuditoriaActual
        Dim gestorAud As GestorAuditoria = GestorAuditoria.getInstance()
        Return gestorAud.CargarAuditoriaActual(idEmpresa, tipoAuditoria)
    End Function

    ''' <summary>
    ''' The Integer produced by GestorAuditoria.AbrirNuevaAuditoria is passed straight back to the
    ''' caller, and no value is derived here.
    ''' </summary>
    Public Function AbrirNuevaAuditoria(ByVal auditoriaActual As DsPlanAuditoria) As Integer Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.AbrirNuevaAuditoria
        Dim gestorAud As GestorAuditoria = GestorAuditoria.getInstance
        Return gestorAud.AbrirNuevaAuditoria(auditoriaActual)
    End Function

    ''' <summary>
    ''' All objective queries except ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan go to
    ''' GestorObjetivoAuditoria.
    ''' </summary>
    Public Function ConsultarObjetivosAuditoriaPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivosAuditoriaPorEmpresa
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.ConsultarObjetivosAuditoriaPorEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Both the objective identifier and the company are forwarded, so the search is limited to
    ''' that company's objectives whenever the manager applies the filter.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(idObjetivoAuditoria, idEmpresa)
    End Function

    ''' <summary>
    ''' The description text is passed exactly as received, and any trimming or wildcard handling is
    ''' left to the manager.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(ByVal descripcionObjetivoAud As String, ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(descripcionObjetivoAud, idEmpresa)
    End Function

    ''' <summary>
    ''' Unlike the search variant above, this lookup takes no company argument and passes only the
    ''' objective identifier.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorId(ByVal idObjetivoAuditoria As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivoAuditoriaPorId
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.ConsultarObjetivoAuditoriaPorId(idObjetivoAuditoria)
    End Function

    ''' <summary>
    ''' The Integer result from GestorObjetivoAuditoria.GuardarObjetivoAuditoria is returned
    ''' unchanged.
    ''' </summary>
    Public Function GuardarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria) As Integer Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarObjetivoAuditoria
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.GuardarObjetivoAuditoria(objetivoAud)
    End Function

    ''' <summary>
    ''' This objective query goes to GestorPlanAuditoria rather than GestorObjetivoAuditoria,
    ''' because it combines the company's objectives with their membership in the given plan.
    ''' </summary>
    Public Function ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        Return gestorPlanAud.ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(idEmpresa, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' The plan's general data is read by plan identifier alone, with no company argument.
    ''' </summary>
    Public Function ConsultarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer) As DsPlanAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarDatosGeneralesPlanAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        Return gestorPlanAud.ConsultarDatosGeneralesPlanAuditoria(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Activities are requested by audit type only, not by plan identifier.
    ''' </summary>
    Public Function ConsultarActividadesSeleccionadasParaAuditoria(ByVal tipoAuditoria As Integer) As DsActividadAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarActividadesSeleccionadasParaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        Return gestorPlanAud.ConsultarActividadesSeleccionadasParaAuditoria(tipoAuditoria)
    End Function

    ''' <summary>
    ''' The objective selection comes in as a DsPlanAuditoriaObjetivo, a different type from the
    ''' DsObjetivoAuditoria that the query methods return, so callers must convert the rows before
    ''' saving.
    ''' </summary>
    Public Sub GuardarObjetivosSeleccionadosParaAuditoria(ByVal dsObjetivosAuditoria As DsPlanAuditoriaObjetivo) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarObjetivosSeleccionadosParaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarObjetivosSeleccionadosParaAuditoria(dsObjetivosAuditoria)
    End Sub

    ''' <summary>
    ''' The activity selection is saved with the same DsActividadAuditoria type that
    ''' ConsultarActividadesSeleccionadasParaAuditoria returns.
    ''' </summary>
    Public Sub GuardarActividadesSeleccionadasParaAuditoria(ByVal dsActividadesAuditoria As DsActividadAuditoria) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarActividadesSeleccionadasParaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarActividadesSeleccionadasParaAuditoria(dsActividadesAuditoria)
    End Sub

    ''' <summary>
    ''' The scope text is stored against the plan identifier, and nothing is returned to show
    ''' whether a row was changed.
    ''' </summary>
    Public Sub GuardarAlcanceAuditoria(ByVal idPlanAuditoria As Integer, ByVal alcance As String) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarAlcanceAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarAlcanceAuditoria(idPlanAuditoria, alcance)
    End Sub

    ''' <summary>
    ''' The company and plan identifiers are both passed in so that the manager can relate the
    ''' company's auditors to this plan.
    ''' </summary>
    Public Function ConsultarAuditoresParaAuditoriaPorEmpresa(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsAuditorPlanAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarAuditoresParaAuditoriaPorEmpresa
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        Return gestorPlanAud.ConsultarAuditoresParaAuditoriaPorEmpresa(idEmpresa, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' The edited DsAuditorPlanAuditoria, the same type the auditor query returns, is handed to
    ''' GestorPlanAuditoria for saving.
    ''' </summary>
    Public Sub GuardarAuditoresSeleccionadosParaAuditoria(ByVal dsAuditores As DsAuditorPlanAuditoria) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarAuditoresSeleccionadosParaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarAuditoresSeleccionadosParaAuditoria(dsAuditores)
    End Sub

    ''' <summary>
    ''' The schedule is read by plan identifier and returned as a DsCronogramaAuditoria.
    ''' </summary>
    Public Function ConsultarCronogramaAuditoria(idPlanAuditoria As Integer) As DsCronogramaAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarCronogramaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        Return gestorPlanAud.ConsultarCronogramaAuditoria(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' The same DsCronogramaAuditoria type read by ConsultarCronogramaAuditoria is written back
    ''' through GestorPlanAuditoria.
    ''' </summary>
    Public Sub GuardarCronogramaAuditoria(dsCronograma As DsCronogramaAuditoria) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarCronogramaAuditoria
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarCronogramaAuditoria(dsCronograma)
    End Sub

    ''' <summary>
    ''' The total hours come from the caller and are not computed here from the schedule rows, so
    ''' keeping the two consistent is the caller's job.
    ''' </summary>
    Public Sub GuardarTotalHorasCronograma(idPlanAuditoria As Integer, horaTotal As Integer) Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarTotalHorasCronograma
        Dim gestorPlanAud As GestorPlanAuditoria = GestorPlanAuditoria.getInstance
        gestorPlanAud.GuardarTotalHorasCronograma(idPlanAuditoria, horaTotal)
    End Sub

    ''' <summary>
    ''' The objectives already selected for a plan are read through GestorObjetivoAuditoria, whereas
    ''' the plan-membership query above goes through GestorPlanAuditoria.
    ''' </summary>
    Public Function ConsultarObjetivosAudSeleccionados(ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarObjetivosAudSeleccionados
        Dim gestorObjetivo As GestorObjetivoAuditoria = GestorObjetivoAuditoria.getInstance
        Return gestorObjetivo.ConsultarObjetivosAudSeleccionados(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' All chapter operations, including the audit-type query placed among the standards methods,
    ''' go to GestorCapitulo.
    ''' </summary>
    Public Function ConsultarCapitulosPorEmpresa(ByVal idEmpresa As Integer) As DsCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarCapitulosPorEmpresa
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarCapitulosPorEmpresa(idEmpresa)
    End Function

    Public Function ConsultarCapituloPorId(ByVal idCapitulo As Integer) As DsCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarCapituloPorId
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarCapituloPorId(idCapitulo)
    End Function

    ''' <summary>
    ''' The Integer from GestorCapitulo.GuardarCapitulo is returned unchanged.
    ''' </summary>
    Public Function GuardarCapitulo(ByVal capitulo As DsCapitulo) As Integer Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarCapitulo
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.GuardarCapitulo(capitulo)
    End Function

    ''' <summary>
    ''' The public name uses "Buscar", but the call goes to the manager's
    ''' ConsultarCapituloPorIdentificadorParaBusqueda, so search by that name when tracing this
    ''' operation.
    ''' </summary>
    Public Function BuscarCapituloPorIdentificador(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As DsCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.BuscarCapituloPorIdentificador
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarCapituloPorIdentificadorParaBusqueda(idCapitulo, idEmpresa)
    End Function

    ''' <summary>
    ''' The company comes first here, unlike the objective search by description, and the same order
    ''' is kept in the call to ConsultarCapituloPorDescripcionParaBusqueda.
    ''' </summary>
    Public Function BuscarCapituloPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.BuscarCapituloPorDescripcion
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarCapituloPorDescripcionParaBusqueda(idEmpresa, descripcionCapitulo)
    End Function

    ''' <summary>
    ''' Chapter types are read without any company or audit-type filter.
    ''' </summary>
    Public Function ConsultarTipoCapitulos() As DsTipoCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarTipoCapitulos
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarTipoCapitulos()
    End Function

    ''' <summary>
    ''' The parameter named opcion is forwarded to a manager method whose name says it filters by
    ''' audit type.
    ''' </summary>
    Public Function ConsultarNormasPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsNorma Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarNormasPorEmpresaAndTipoAuditoria
        Dim gestorNormas As GestorNorma = GestorNorma.getInstance
        Return gestorNormas.ConsultarNormasPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
    End Function

    ''' <summary>
    ''' This maps to the manager's ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda with
    ''' the arguments in the same order: company, standard identifier, then opcion.
    ''' </summary>
    Public Function BuscarNormaPorIdentificadorAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal idNorma As Integer, ByVal opcion As Integer) As DsNorma Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.BuscarNormaPorIdentificadorAndTipoAuditoria
        Dim gestorNormas As GestorNorma = GestorNorma.getInstance
        Return gestorNormas.ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda(idEmpresa, idNorma, opcion)
    End Function

    ''' <summary>
    ''' The description text and opcion are forwarded in their received order after the company
    ''' identifier.
    ''' </summary>
    Public Function BuscarNormaPorDescripcionAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal descripcionNorma As String, ByVal opcion As Integer) As DsNorma Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.BuscarNormaPorDescripcionAndTipoAuditoria
        Dim gestorNormas As GestorNorma = GestorNorma.getInstance
        Return gestorNormas.ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda(idEmpresa, descripcionNorma, opcion)
    End Function

    ''' <summary>
    ''' This chapter query sits with the standards methods but is handled by GestorCapitulo, with
    ''' opcion passed as the audit-type argument.
    ''' </summary>
    Public Function ConsultarCapitulosPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsCapitulo Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.ConsultarCapitulosPorEmpresaAndTipoAuditoria
        Dim gestorCap As GestorCapitulo = GestorCapitulo.getInstance
        Return gestorCap.ConsultarCapitulosPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
    End Function

    ''' <summary>
    ''' The Integer from GestorNorma.GuardarNorma is returned unchanged to the caller.
    ''' </summary>
    Public Function GuardarNorma(ByVal norma As DsNorma) As Integer Implements LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria.GuardarNorma
        Dim gestorNormas As GestorNorma = GestorNorma.getInstance
        Return gestorNormas.GuardarNorma(norma)
    End Function
End Class
