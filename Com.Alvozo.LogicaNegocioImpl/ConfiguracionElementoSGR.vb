' Exposes the configuration operations of IConfiguracionElementoSGR by forwarding each call to a
' manager class dedicated to one kind of catalog record: loss ranges, impacts, threats, controls,
' assets, agents, segments, categories, scenarios, vulnerabilities, monitoring parameters and risk
' models. The methods follow one path: obtain a manager through that type's Shared getInstance
' accessor, pass the arguments through unchanged, and hand the manager's result straight back. The
' class declares no fields, so it carries no state between calls and imposes no call order of its
' own; any such rules belong to the managers. No method validates input or catches exceptions, so
' nulls, unknown ids and manager failures reach the caller exactly as the manager produces them.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Data
Imports Core.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocioImpl.GestorConfiguracion
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

''' <summary>
''' With no fields and no constructor, any instance behaves like any other, so callers may create
''' one per request or keep one around; results depend only on the managers.
''' </summary>
Public Class ConfiguracionElementoSGR
    Implements IConfiguracionElementoSGR

    ''' <summary>
    ''' Returns an untyped DataSet, so callers read the ranges by table and column name; the company
    ''' and impact-type filters reach the manager in the same order they arrive.
    ''' </summary>
    Public Function ConsultarRangos(ByVal IdEmpresa As Integer, ByVal idTipoImpacto As Integer) As System.Data.DataSet Implements Configuracion.IConfiguracionElementoSGR.ConsultarRangos
        Dim g As GestorRangoPerdida = GestorRangoPerdida.getInstance
        Return g.ConsultarRangos(IdEmpresa, idTipoImpacto)
    End Function

    ''' <summary>
    ''' The typed dataset goes to the manager as-is and nothing comes back, so a caller that needs
    ''' the stored key must reload the range afterwards.
    ''' </summary>
    Public Sub GuardarRango(ByVal rango As DsRangoPerdida) Implements Configuracion.IConfiguracionElementoSGR.GuardarRango
        Dim g As GestorRangoPerdida = GestorRangoPerdida.getInstance
        g.GuardarRango(rango)
    End Sub

    ''' <summary>
    ''' Lists impacts for one company; ConsultarImpactoDescendiente below uses the same manager and
    ''' the same single argument and differs only in which manager query runs.
    ''' </summary>
    Public Function ConsultarImpacto(ByVal idEmpresa As Integer) As DsImpacto Implements Configuracion.IConfiguracionElementoSGR.ConsultarImpacto
        Dim g As GestorImpacto = GestorImpacto.getInstance
        Return g.ConsultarImpacto(idEmpresa)
    End Function

    ''' <summary>
    ''' Choose this over ConsultarImpacto when the caller needs the manager's descending variant of
    ''' the same company's impacts.
    ''' </summary>
    Public Function ConsultarImpactoDescendiente(ByVal idEmpresa As Integer) As DsImpacto Implements Configuracion.IConfiguracionElementoSGR.ConsultarImpactoDescendiente
        Dim g As GestorImpacto = GestorImpacto.getInstance
        Return g.ConsultarImpactoDescendiente(idEmpresa)
    End Function

    ''' <summary>
    ''' Loads by range id alone with no company filter, so the id must identify the row by itself;
    ''' the result type is the one GuardarRango accepts back.
    ''' </summary>
    Public Function CargarRango(ByVal IdRango As Integer) As DsRangoPerdida Implements Configuracion.IConfiguracionElementoSGR.CargarRango
        Dim g As GestorRangoPerdida = GestorRangoPerdida.getInstance
        Return g.CargarRango(IdRango)
    End Function

    ''' <summary>
    ''' Takes only the range id; unlike the threat, control, objective and category deletions, no
    ''' user id is passed to the manager.
    ''' </summary>
    Public Sub EliminarRango(ByVal IdRango As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarRango
        Dim g As GestorRangoPerdida = GestorRangoPerdida.getInstance
        g.EliminarRango(IdRango)
    End Sub

    ''' <summary>
    ''' Like ConsultarRangos and ConsultarFactorI, this company listing comes back as a plain
    ''' DataSet, while the single-record load below returns the typed DsFrecuenciaOcurrencia.
    ''' </summary>
    Public Function ConsultarFrecuenciaAmenaza(ByVal IdEmpresa As Integer) As System.Data.DataSet Implements Configuracion.IConfiguracionElementoSGR.ConsultarFrecuenciaAmenaza
        Dim g As GestorFrecuenciaAmenaza = GestorFrecuenciaAmenaza.getInstance
        Return g.ConsultarFrecuenciaAmenaza(IdEmpresa)
    End Function

    ''' <summary>
    ''' The typed result is the same type GuardarFrecuenciaAmenaza takes, so a load, edit and save
    ''' round trip needs no conversion between dataset types.
    ''' </summary>
    Public Function CargarFrecuenciaAmenaza(ByVal IdFrecuencia As Integer) As DsFrecuenciaOcurrencia Implements Configuracion.IConfiguracionElementoSGR.CargarFrecuenciaAmenaza
        Dim g As GestorFrecuenciaAmenaza = GestorFrecuenciaAmenaza.getInstance
        Return g.CargarFrecuenciaAmenaza(IdFrecuencia)
    End Function

    ''' <summary>
    ''' Company-scoped listing returned untyped; column access is by name.
    ''' </summary>
    Public Function ConsultarFactorI(ByVal IdEmpresa As Integer) As System.Data.DataSet Implements Configuracion.IConfiguracionElementoSGR.ConsultarFactorI
        Dim g As GestorFactorI = GestorFactorI.getInstance
        Return g.ConsultarFactorI(IdEmpresa)
    End Function

    ''' <summary>
    ''' Hands the typed factor dataset to the manager unchanged; no key or status is returned.
    ''' </summary>
    Public Sub GuardarFactorI(ByVal factorI As DsFactorImpactado) Implements Configuracion.IConfiguracionElementoSGR.GuardarFactorI
        Dim g As GestorFactorI = GestorFactorI.getInstance
        g.GuardarFactorI(factorI)
    End Sub

    ''' <summary>
    ''' Loads a single factor by its own id, without a company filter, as the typed
    ''' DsFactorImpactado that GuardarFactorI accepts.
    ''' </summary>
    Public Function CargarFactorI(ByVal IdFactorI As Integer) As DsFactorImpactado Implements Configuracion.IConfiguracionElementoSGR.CargarFactorI
        Dim g As GestorFactorI = GestorFactorI.getInstance
        Return g.CargarFactorI(IdFactorI)
    End Function

    ''' <summary>
    ''' Deletion by factor id only; any dependency checks are up to the manager.
    ''' </summary>
    Public Sub EliminarFactorI(ByVal IdFactorI As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarFactorI
        Dim g As GestorFactorI = GestorFactorI.getInstance
        g.EliminarFactorI(IdFactorI)
    End Sub

    ''' <summary>
    ''' Arguments reach the manager as company, probability, impact, the reverse of the order in the
    ''' method name; for example a probability of 3 and impact of 5 must be passed as (idEmpresa, 3,
    ''' 5), and swapping the two Integers compiles silently.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(ByVal idEmpresa As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) _
    As DsRiesgoInherente Implements Configuracion.IConfiguracionElementoSGR.ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad
        Dim g As GestorRiesgoInherente = GestorRiesgoInherente.getInstance
        Return g.ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(idEmpresa, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Saves the same DsFrecuenciaOcurrencia type that CargarFrecuenciaAmenaza returns.
    ''' </summary>
    Public Sub GuardarFrecuenciaAmenaza(ByVal frecuenciaA As DsFrecuenciaOcurrencia) Implements Configuracion.IConfiguracionElementoSGR.GuardarFrecuenciaAmenaza
        Dim g As GestorFrecuenciaAmenaza = GestorFrecuenciaAmenaza.getInstance
        g.GuardarFrecuenciaAmenaza(frecuenciaA)
    End Sub

    ''' <summary>
    ''' Search order is company first, then text, while BuscarAmenazaPorIdentificador below takes
    ''' the threat id first and the company second; both are Integers, so a swapped call still
    ''' compiles.
    ''' </summary>
    Public Function BuscarAmenazaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAmenaza Implements Configuracion.IConfiguracionElementoSGR.BuscarAmenazaPorDescripcion
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        Return g.BuscarAmenazaPorDescripcion(idEmpresa, descripcion)
    End Function

    ''' <summary>
    ''' Both the threat id and the company are forwarded, so a threat id belonging to a different
    ''' company is filtered by the manager query rather than here.
    ''' </summary>
    Public Function BuscarAmenazaPorIdentificador(ByVal idAmenaza As Integer, ByVal idEmpresa As Integer) As DsAmenaza Implements Configuracion.IConfiguracionElementoSGR.BuscarAmenazaPorIdentificador
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        Return g.BuscarAmenazaPorIdentificador(idAmenaza, idEmpresa)
    End Function

    ''' <summary>
    ''' The interface name ConsultarAmenazas maps to the manager's ConsultarAmenazaPoridEmpresa; the
    ''' argument is a company id.
    ''' </summary>
    Public Function ConsultarAmenazas(ByVal IdEmpresa As Integer) As DsAmenaza Implements Configuracion.IConfiguracionElementoSGR.ConsultarAmenazas
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        Return g.ConsultarAmenazaPoridEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Passes the acting user id along with the threat id, so the manager receives who performed
    ''' the deletion.
    ''' </summary>
    Public Sub EliminarAmenaza(ByVal IdAmenaza As Integer, ByVal idUsuario As Integer) Implements IConfiguracionElementoSGR.EliminarAmenaza
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        g.EliminarAmenaza(IdAmenaza, idUsuario)
    End Sub

    ''' <summary>
    ''' The interface Buscar name maps to a manager Consultar query; company comes first and
    ''' description second, matching the manager method name.
    ''' </summary>
    Public Function BuscarControlPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl Implements IConfiguracionElementoSGR.BuscarControlPorDescripcion
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarControlPordescripcionControlAndidEmpresa(idEmpresa, descripcion)
    End Function

    ''' <summary>
    ''' Control id first, company second, forwarded in that order to the manager's combined lookup.
    ''' </summary>
    Public Function BuscarControlPorIdentificador(ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsControl Implements IConfiguracionElementoSGR.BuscarControlPorIdentificador
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarControlPoridControlAndidEmpresa(idControl, idEmpresa)
    End Function

    ''' <summary>
    ''' Despite the plural name, the argument is a control id and the call is identical to
    ''' ConsultarControlPorIdControl further down; a company's controls come from
    ''' ConsultarControlesPorEmpresa instead.
    ''' </summary>
    Public Function ConsultarControles(ByVal IdControl As Integer) As DsControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarControles
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarControlPoridControl(IdControl)
    End Function

    ''' <summary>
    ''' Company-scoped control listing via the manager's ConsultarControlPoridEmpresa.
    ''' </summary>
    Public Function ConsultarControlesPorEmpresa(ByVal IdEmpresa As Integer) As DsControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarControlesPorEmpresa
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarControlPoridEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Like threat deletion, forwards the acting user id together with the control id.
    ''' </summary>
    Public Sub EliminarControl(ByVal idControl As Integer, ByVal idUsuario As Integer) Implements IConfiguracionElementoSGR.EliminarControl
        Dim g As GestorControl = GestorControl.getInstance
        g.EliminarControl(idControl, idUsuario)
    End Sub

    ''' <summary>
    ''' Loads by threat id alone, whereas BuscarAmenazaPorIdentificador also constrains by company;
    ''' pick the one that matches whether the caller already knows the company.
    ''' </summary>
    Public Function CargarAmenaza(ByVal idAmenaza As Integer) As DsAmenaza Implements Configuracion.IConfiguracionElementoSGR.CargarAmenaza
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        Return g.ConsultarAmenazaPoridAmenaza(idAmenaza)
    End Function

    ''' <summary>
    ''' Saves the DsAmenaza dataset unchanged; no result is returned.
    ''' </summary>
    Public Sub GuardarAmenaza(ByVal amenaza As DsAmenaza) Implements Configuracion.IConfiguracionElementoSGR.GuardarAmenaza
        Dim g As GestorAmenaza = GestorAmenaza.getInstance
        g.GuardarAmenaza(amenaza)
    End Sub

    ''' <summary>
    ''' The manager's return value comes back untouched as Object, so its meaning is set by
    ''' GestorControl.GuardarControl; tipoPlan travels with the dataset without being inspected
    ''' here.
    ''' </summary>
    Public Function GuardarControl(ByVal control As DsControl, ByVal tipoPlan As Integer) As Object Implements Configuracion.IConfiguracionElementoSGR.GuardarControl
        Dim g As GestorControl = GestorControl.getInstance
        Return g.GuardarControl(control, tipoPlan)
    End Function

    ''' <summary>
    ''' Company's control classes; this dataset type is one of the two that
    ''' GuardarParametrizacionControles saves together.
    ''' </summary>
    Public Function ConsultarClaseControl(ByVal idEmpresa As Integer) As DsClaseControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarClaseControl
        Dim g As GestorClaseControl = GestorClaseControl.getInstance
        Return g.ConsultarClaseControl(idEmpresa)
    End Function

    ''' <summary>
    ''' The interface name ConsultarEfectividad maps to the manager's ConsultarEfectividadControl;
    ''' its result pairs with ConsultarClaseControl when saving control parametrization.
    ''' </summary>
    Public Function ConsultarEfectividad(ByVal idEmpresa As Integer) As DsEfectividadControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarEfectividad
        Dim g As GestorEfectividadControl = GestorEfectividadControl.getInstance
        Return g.ConsultarEfectividadControl(idEmpresa)
    End Function

    ''' <summary>
    ''' Company-scoped listing of control objectives from the objective manager.
    ''' </summary>
    Public Function ConsultarObjetivosControlPorEmpresa(ByVal IdEmpresa As Integer) As DsObjetivoControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarObjetivosControlPorEmpresa
        Dim g As GestorObjetivoControl = GestorObjetivoControl.getInstance
        Return g.ConsultarObjetivosControlPorEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Takes no company, so the control types returned are the same for every caller; they come
    ''' from GestorControl rather than a separate manager.
    ''' </summary>
    Public Function ConsultarTipoControl() As DsTipoControl Implements Configuracion.IConfiguracionElementoSGR.ConsultarTipoControl
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarTipoControl
    End Function

    ''' <summary>
    ''' Company then description, forwarded in the order the manager method name spells out.
    ''' </summary>
    Public Function BuscarObjetivoControlPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl Implements IConfiguracionElementoSGR.BuscarObjetivoControlPorDescripcion
        Dim g As GestorObjetivoControl = GestorObjetivoControl.getInstance
        Return g.ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo(idEmpresa, descripcionObjetivo)
    End Function

    ''' <summary>
    ''' Only the objective id is forwarded, unlike the threat, control, asset, agent and category
    ''' identifier lookups, which also pass a company.
    ''' </summary>
    Public Function BuscarObjetivoControlPorIdentificador(ByVal idObjetivo As Integer) As DsObjetivoControl Implements IConfiguracionElementoSGR.BuscarObjetivoControlPorIdentificador
        Dim g As GestorObjetivoControl = GestorObjetivoControl.getInstance
        Return g.ConsultarObjetivoControlPoridObjetivo(idObjetivo)
    End Function

    ''' <summary>
    ''' Returns whatever the objective manager's save returns, typed Object, without inspecting it.
    ''' </summary>
    Public Function GuardarObjetivoControl(ByVal objetivo As DsObjetivoControl) As Object Implements IConfiguracionElementoSGR.GuardarObjetivoControl
        Dim g As GestorObjetivoControl = GestorObjetivoControl.getInstance
        Return g.GuardarObjetivoControl(objetivo)
    End Function

    ''' <summary>
    ''' Forwards the acting user id alongside the objective id to the manager.
    ''' </summary>
    Public Sub EliminarObjetivoControl(ByVal IdObjetivo As Integer, ByVal idUsuario As Integer) Implements IConfiguracionElementoSGR.EliminarObjetivoControl
        Dim g As GestorObjetivoControl = GestorObjetivoControl.getInstance
        g.EliminarObjetivoControl(IdObjetivo, idUsuario)
    End Sub

    ''' <summary>
    ''' Asset search by text within one company; company first, description second.
    ''' </summary>
    Public Function BuscarActivoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsActivoImpactado Implements IConfiguracionElementoSGR.BuscarActivoPorDescripcion
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        Return g.BuscarActivoPorDescripcion(idEmpresa, descripcion)
    End Function

    ''' <summary>
    ''' Asset id first, company second; both Integers, so order matters.
    ''' </summary>
    Public Function BuscarActivoPorIdentificador(ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsActivoImpactado Implements IConfiguracionElementoSGR.BuscarActivoPorIdentificador
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        Return g.BuscarActivoPorIdentificador(idActivo, idEmpresa)
    End Function

    ''' <summary>
    ''' Maps ConsultarActivos to the manager's ConsultarActivoImpactadoPoridEmpresa.
    ''' </summary>
    Public Function ConsultarActivos(ByVal idEmpresa As Integer) As DsActivoImpactado Implements IConfiguracionElementoSGR.ConsultarActivos
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        Return g.ConsultarActivoImpactadoPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Asset deletion passes no user id, unlike threat and control deletion.
    ''' </summary>
    Public Sub EliminarActivo(ByVal idActivo As Integer) Implements IConfiguracionElementoSGR.EliminarActivo
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        g.EliminarActivoImpactado(idActivo)
    End Sub

    ''' <summary>
    ''' Loads by asset id alone, without the company constraint BuscarActivoPorIdentificador
    ''' applies.
    ''' </summary>
    Public Function CargarActivo(ByVal idActivo As Integer) As DsActivoImpactado Implements IConfiguracionElementoSGR.CargarActivo
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        Return g.ConsultarActivoImpactadoPoridActivo(idActivo)
    End Function

    ''' <summary>
    ''' The interface name GuardarActivo maps to the manager's GuardarActivoImpactado; nothing is
    ''' returned.
    ''' </summary>
    Public Sub GuardarActivo(ByVal activo As DsActivoImpactado) Implements IConfiguracionElementoSGR.GuardarActivo
        Dim g As GestorActivoImpactado = GestorActivoImpactado.getInstance
        g.GuardarActivoImpactado(activo)
    End Sub

    ''' <summary>
    ''' Company-scoped listing of agents.
    ''' </summary>
    Public Function ConsultarAgentes(ByVal idEmpresa As Integer) As DsAgenteGenerador Implements IConfiguracionElementoSGR.ConsultarAgentes
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.ConsultarAgenteGeneradorPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Deletes by agent id only; no user id is forwarded.
    ''' </summary>
    Public Sub EliminarAgente(ByVal idAgente As Integer) Implements IConfiguracionElementoSGR.EliminarAgente
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        g.EliminarAgente(idAgente)
    End Sub

    ''' <summary>
    ''' Agent id first, company second, sent to the manager's combined lookup.
    ''' </summary>
    Public Function BuscarAgentePorIdentificador(ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsAgenteGenerador Implements IConfiguracionElementoSGR.BuscarAgentePorIdentificador
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.ConsultarAgenteGeneradorPoridAgenteAndidEmpresa(idAgente, idEmpresa)
    End Function

    ''' <summary>
    ''' Although the method says Nombre, the text is forwarded to the manager's description query.
    ''' </summary>
    Public Function BuscarAgentePorNombre(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAgenteGenerador Implements IConfiguracionElementoSGR.BuscarAgentePorNombre
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.ConsultarAgenteGeneradorPorDescripcion(idEmpresa, descripcion)
    End Function

    ''' <summary>
    ''' Category search by text within one company.
    ''' </summary>
    Public Function BuscarCategoriaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsCategoriaRiesgo Implements IConfiguracionElementoSGR.BuscarCategoriaPorDescripcion
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.BuscarCategoriaPorDescripcion(idEmpresa, descripcion)
    End Function

    ''' <summary>
    ''' Category id first, company second.
    ''' </summary>
    Public Function BuscarCategoriaPorIdentificador(ByVal idCategoria As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IConfiguracionElementoSGR.BuscarCategoriaPorIdentificador
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.BuscarCategoriaPorIdentificador(idCategoria, idEmpresa)
    End Function

    ''' <summary>
    ''' Returns the agent manager's save result as Object without inspecting it.
    ''' </summary>
    Public Function GuardarAgente(ByVal agente As DsAgenteGenerador) As Object Implements IConfiguracionElementoSGR.GuardarAgente
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.GuardarAgenteGenerador(agente)
    End Function

    ''' <summary>
    ''' Loads one agent by id with no company constraint.
    ''' </summary>
    Public Function CargarAgente(ByVal idAgente As Integer) As DsAgenteGenerador Implements IConfiguracionElementoSGR.CargarAgente
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.ConsultarAgenteGeneradorPoridAgente(idAgente)
    End Function

    ''' <summary>
    ''' Company-scoped listing of risk categories.
    ''' </summary>
    Public Function ConsultarCategorias(ByVal IdEmpresa As Integer) As DsCategoriaRiesgo Implements Configuracion.IConfiguracionElementoSGR.ConsultarCategorias
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.ConsultarCategoriaRiesgoPoridEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Forwards the acting user id with the category id, like the threat, control and objective
    ''' deletions.
    ''' </summary>
    Public Sub EliminarCategoria(ByVal IdCategoria As Integer, ByVal idUsuario As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarCategoria
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        g.EliminarCategoriaRiesgo(IdCategoria, idUsuario)
    End Sub

    ''' <summary>
    ''' Segments are listed by agent id rather than by company; CargarNombreAgentePorIdSegmento goes
    ''' the other way, from segment to agent.
    ''' </summary>
    Public Function ConsultarSegmentos(ByVal idAgente As Integer) As DsSegmento Implements Configuracion.IConfiguracionElementoSGR.ConsultarSegmentos
        Dim g As GestorSegmento = GestorSegmento.getInstance
        Return g.ConsultarSegmentoPoridAgente(idAgente)
    End Function

    ''' <summary>
    ''' Deletes one segment by its own id.
    ''' </summary>
    Public Sub EliminarSegmento(ByVal IdSegmento As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarSegmento
        Dim g As GestorSegmento = GestorSegmento.getInstance
        g.EliminarSegmento(IdSegmento)
    End Sub

    ''' <summary>
    ''' Loads a single segment by id as the DsSegmento type GuardarSegmento accepts.
    ''' </summary>
    Public Function CargarSegmento(ByVal idSegmento As Integer) As DsSegmento Implements Configuracion.IConfiguracionElementoSGR.CargarSegmento
        Dim g As GestorSegmento = GestorSegmento.getInstance

        Return g.ConsultarSegmentoPoridSegmento(idSegmento)
    End Function

    ''' <summary>
    ''' Saves the segment dataset unchanged; no key is returned.
    ''' </summary>
    Public Sub GuardarSegmento(ByVal segmento As DsSegmento) Implements Configuracion.IConfiguracionElementoSGR.GuardarSegmento
        Dim g As GestorSegmento = GestorSegmento.getInstance
        g.GuardarSegmento(segmento)
    End Sub

    ''' <summary>
    ''' Loads one category by id without a company constraint.
    ''' </summary>
    Public Function CargarCategoria(ByVal idCategoria As Integer) As DsCategoriaRiesgo Implements Configuracion.IConfiguracionElementoSGR.CargarCategoria
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.ConsultarCategoriaRiesgoPoridCategoriaRiesgo(idCategoria)
    End Function

    ''' <summary>
    ''' The only save in this class declared to return Integer; the value is whatever
    ''' GuardarCategoriaRiesgo produces, passed back unchanged.
    ''' </summary>
    Public Function GuardarCategoria(ByVal categoria As DsCategoriaRiesgo) As Integer Implements Configuracion.IConfiguracionElementoSGR.GuardarCategoria
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.GuardarCategoriaRiesgo(categoria)
    End Function

    ''' <summary>
    ''' Lists risk models for a company through the category manager, while loading, saving and
    ''' deleting a single model go through GestorModeloRiesgo.
    ''' </summary>
    Public Function ConsultarModRiesgos(ByVal idEmpresa As Integer) As DsModRiesgo Implements Configuracion.IConfiguracionElementoSGR.ConsultarModRiesgos
        Dim g As GestorCategoriaRiesgo = GestorCategoriaRiesgo.getInstance
        Return g.ConsultarModRiesgos(idEmpresa)
    End Function

    ''' <summary>
    ''' Scenario search needs the scenario type as well as company and text, so the same text under
    ''' another type does not match.
    ''' </summary>
    Public Function BuscarEscenarioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String, ByVal idTipoEscenario As Integer) As DsEscenario Implements Configuracion.IConfiguracionElementoSGR.BuscarEscenarioPorDescripcion
        Dim g As GestorEscenario = GestorEscenario.getInstance
        Return g.BuscarEscenarioPorDescripcion(idEmpresa, descripcion, idTipoEscenario)
    End Function

    ''' <summary>
    ''' Scenario id, company and scenario type are all forwarded, in that order.
    ''' </summary>
    Public Function BuscarEscenarioPorIdentificador(ByVal idEscenario As Integer, ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenario Implements Configuracion.IConfiguracionElementoSGR.BuscarEscenarioPorIdentificador
        Dim g As GestorEscenario = GestorEscenario.getInstance
        Return g.BuscarEscenarioPorIdentificador(idEscenario, idEmpresa, idTipoEscenario)
    End Function

    ''' <summary>
    ''' Takes the scenario type before the company, the reverse of most company-scoped calls here;
    ''' for example type 2 for company 7 is ConsultarEscenarios(2, 7).
    ''' </summary>
    Public Function ConsultarEscenarios(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer) As DsEscenario Implements Configuracion.IConfiguracionElementoSGR.ConsultarEscenarios
        Dim g As GestorEscenario = GestorEscenario.getInstance
        Return g.ConsultarEscenarioPoridTipoEscenarioAndidEmpresa(IdTipoEscenario, IdEmpresa)
    End Function

    ''' <summary>
    ''' Deletes a scenario by id only.
    ''' </summary>
    Public Sub EliminarEscenario(ByVal IdEscenario As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarEscenario
        Dim g As GestorEscenario = GestorEscenario.getInstance
        g.EliminarEscenario(IdEscenario)
    End Sub

    ''' <summary>
    ''' Loads one scenario by id with no type or company constraint.
    ''' </summary>
    Public Function CargarEscenario(ByVal idEscenario As Integer) As DsEscenario Implements Configuracion.IConfiguracionElementoSGR.CargarEscenario
        Dim g As GestorEscenario = GestorEscenario.getInstance
        Return g.ConsultarEscenarioPoridEscenario(idEscenario)
    End Function

    ''' <summary>
    ''' Saves the scenario dataset unchanged; nothing is returned.
    ''' </summary>
    Public Sub GuardarEscenario(ByVal escenario As DsEscenario) Implements Configuracion.IConfiguracionElementoSGR.GuardarEscenario
        Dim g As GestorEscenario = GestorEscenario.getInstance
        g.GuardarEscenario(escenario)
    End Sub

    ''' <summary>
    ''' Class and effectiveness datasets are saved together in one manager call, both through the
    ''' class manager; they are the types ConsultarClaseControl and ConsultarEfectividad return.
    ''' </summary>
    Public Sub GuardarParametrizacionControles(ByVal dsClase As DsClaseControl, ByVal dsEfectividad As DsEfectividadControl) _
        Implements Configuracion.IConfiguracionElementoSGR.GuardarParametrizacionControles
        Dim g As GestorClaseControl = GestorClaseControl.getInstance
        g.GuardarParametrizacionControles(dsClase, dsEfectividad)
    End Sub

    ''' <summary>
    ''' Company's probability scale from the probability manager.
    ''' </summary>
    Public Function ConsultarProbabilidad(ByVal idEmpresa As Integer) As DsProbabilidad Implements Configuracion.IConfiguracionElementoSGR.ConsultarProbabilidad
        Dim g As GestorProbabilidad = GestorProbabilidad.getInstance
        Return g.ConsultarProbabilidad(idEmpresa)
    End Function

    ''' <summary>
    ''' Probability and impact scales go in one call to the probability manager, so a caller editing
    ''' only one still supplies both; the impact dataset is the type ConsultarImpacto returns.
    ''' </summary>
    Public Sub GuardarParametrizacionProbImpacto(ByVal dsProbabilidad As DsProbabilidad, ByVal dsImpacto As DsImpacto) Implements Configuracion.IConfiguracionElementoSGR.GuardarParametrizacionProbImpacto
        Dim g As GestorProbabilidad = GestorProbabilidad.getInstance
        g.GuardarParametrizacionProbImpacto(dsProbabilidad, dsImpacto)
    End Sub

    ''' <summary>
    ''' Company's treatment alternatives for parametrization.
    ''' </summary>
    Public Function ConsultarAlternativaTratamiento(ByVal idEmpresa As Integer) As DsAlternativaTratamiento Implements Configuracion.IConfiguracionElementoSGR.ConsultarAlternativaTratamiento
        Dim g As GestorAlternativaTratamiento = GestorAlternativaTratamiento.getInstance

        Return g.ConsultarAlternativaTratamiento(idEmpresa)
    End Function

    ''' <summary>
    ''' Saves the treatment-alternative dataset that ConsultarAlternativaTratamiento returns.
    ''' </summary>
    Public Sub GuardarParametrizacionAlternativaTratamientoRiesgo(ByVal dsAlternativa As DsAlternativaTratamiento) _
       Implements Configuracion.IConfiguracionElementoSGR.GuardarParametrizacionAlternativaTratamientoRiesgo
        Dim g As GestorAlternativaTratamiento = GestorAlternativaTratamiento.getInstance
        g.GuardarParametrizacionAlternativaTratamientoRiesgo(dsAlternativa)
    End Sub

    ''' <summary>
    ''' All five monitoring datasets are saved in one call; each matches a Consultar method in the
    ''' monitoring region, but the argument order here differs from the region's order, so callers
    ''' must map them by type.
    ''' </summary>
    Public Sub GuardarParametrosMonitoreo(ByVal manejabilidadRiesgo As DsManejabilidadRiesgoResidual, _
                                          ByVal estadoRiesgo As DsEstadoRiesgo, _
                                          ByVal efectividadATratamiento As DsEfectividadTratamiento, _
                                          ByVal prioridadRecomendacion As DsPrioridadAccionTratamiento, _
                                          ByVal estadoRecomendacion As DsEstadoRecomendacion) Implements IConfiguracionElementoSGR.GuardarParametrosMonitoreo
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        g.GuardarParametrosMonitoreo(manejabilidadRiesgo, estadoRiesgo, efectividadATratamiento, prioridadRecomendacion, estadoRecomendacion)
    End Sub

    ''' <summary>
    ''' Lists category-threat links for one category id.
    ''' </summary>
    Public Function ConsultarRelacionCategoriaAmenaza(ByVal idCategoria As Integer) As DsRiesgoAmenaza Implements Configuracion.IConfiguracionElementoSGR.ConsultarRelacionCategoriaAmenaza
        Dim g As GestorRiesgoAmenaza = GestorRiesgoAmenaza.getInstance
        Return g.ConsultarRiesgoAmenazaPoridCategoriaRiesgo(idCategoria)
    End Function

    ''' <summary>
    ''' Removes one link by the link row's own id, not by category or threat id.
    ''' </summary>
    Public Sub EliminarRelacionCategoriaAmenaza(ByVal idRiesgoAmenaza As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarRelacionCategoriaAmenaza
        Dim g As GestorRiesgoAmenaza = GestorRiesgoAmenaza.getInstance
        g.EliminarRiesgoAmenaza(idRiesgoAmenaza)
    End Sub

    ''' <summary>
    ''' The interface Establecer name maps to the manager's GuardarRiesgoAmenaza.
    ''' </summary>
    Public Sub EstablecerRelacionCategoriaAmenaza(ByVal riesgoAmenaza As DsRiesgoAmenaza) Implements Configuracion.IConfiguracionElementoSGR.EstablecerRelacionCategoriaAmenaza
        Dim g As GestorRiesgoAmenaza = GestorRiesgoAmenaza.getInstance
        g.GuardarRiesgoAmenaza(riesgoAmenaza)
    End Sub

    ''' <summary>
    ''' Lists scenario-objective links for one scenario.
    ''' </summary>
    Public Function ConsultarRelacionEscenarioObjetivo(ByVal idEscenario As Integer) As DsEscenarioObjetivo Implements Configuracion.IConfiguracionElementoSGR.ConsultarRelacionEscenarioObjetivo
        Dim g As GestorEscenarioObjetivo = GestorEscenarioObjetivo.getInstance
        Return g.ConsultarEscenarioObjetivoPoridEscenario(idEscenario)
    End Function
    ''' <summary>
    ''' Removes one scenario-objective link by the link's own id.
    ''' </summary>
    Public Sub EliminarRelacionEscenarioObjetivo(ByVal idEscenarioObjetivo As Integer) Implements Configuracion.IConfiguracionElementoSGR.EliminarRelacionEscenarioObjetivo
        Dim g As GestorEscenarioObjetivo = GestorEscenarioObjetivo.getInstance
        g.EliminarEscenarioObjetivo(idEscenarioObjetivo)
    End Sub

    ''' <summary>
    ''' Establecer maps to the manager's GuardarEscenarioObjetivo; the dataset is passed unchanged.
    ''' </summary>
    Public Sub EstablecerRelacionEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo) Implements Configuracion.IConfiguracionElementoSGR.EstablecerRelacionEscenarioObjetivo
        Dim g As GestorEscenarioObjetivo = GestorEscenarioObjetivo.getInstance
        g.GuardarEscenarioObjetivo(escenarioObjetivo)
    End Sub

    ''' <summary>
    ''' Lists threat-control links for one threat id.
    ''' </summary>
    Public Function ConsultarRelacionAmenazaControl(ByVal idAmenaza As Integer) As DsAmenazaControl Implements IConfiguracionElementoSGR.ConsultarRelacionAmenazaControl
        Dim g As GestorAmenazaControl = GestorAmenazaControl.getInstance
        Return g.ConsultarAmenazaControlPoridAmenaza(idAmenaza)
    End Function
    ''' <summary>
    ''' Removes one threat-control link by the link's own id.
    ''' </summary>
    Public Sub EliminarRelacionAmenazaControl(ByVal idAmenazaControl As Integer) Implements IConfiguracionElementoSGR.EliminarRelacionAmenazaControl
        Dim g As GestorAmenazaControl = GestorAmenazaControl.getInstance
        g.EliminarAmenazaControl(idAmenazaControl)
    End Sub
    ''' <summary>
    ''' Establecer maps to the manager's GuardarAmenazaControl.
    ''' </summary>
    Public Sub EstablecerRelacionAmenazaControl(ByVal amenazaControl As DsAmenazaControl) Implements IConfiguracionElementoSGR.EstablecerRelacionAmenazaControl
        Dim g As GestorAmenazaControl = GestorAmenazaControl.getInstance
        g.GuardarAmenazaControl(amenazaControl)
    End Sub
    ''' <summary>
    ''' Company-scoped response parameters; GuardarParametrosRespuesta saves the same DsRespuesta
    ''' type.
    ''' </summary>
    Public Function ConsultarRespuesta(ByVal idEmpresa As Integer) As DsRespuesta Implements IConfiguracionElementoSGR.ConsultarRespuesta
        Dim g As GestorRespuesta = GestorRespuesta.getInstance
        Return g.ConsultarRespuesta(idEmpresa)
    End Function
    ''' <summary>
    ''' Returns agent data found from a segment id, the reverse direction of ConsultarSegmentos.
    ''' </summary>
    Public Function CargarNombreAgentePorIdSegmento(ByVal IdSegmento As Integer) As DsAgenteGenerador Implements IConfiguracionElementoSGR.CargarNombreAgentePorIdSegmento
        Dim g As GestorAgenteGenerador = GestorAgenteGenerador.getInstance
        Return g.CargarNombreAgenteGeneradorPorIdSegmento(IdSegmento)
    End Function
    Public Sub GuardarEscenarioProceso(ByVal estudioProceso As DsEscenario, ByVal idEstudio As DsEscenario) Implements Configuracion.IConfiguracionElementoSGR.GuardarEscenarioProceso

    End Sub
    ''' <summary>
    ''' Loads the protection and residual-risk parameters for a company; the save counterpart below
    ''' uses the same manager and dataset type.
    ''' </summary>
    Public Function CargarParametrosPeyRr(ByVal idEmpresa As Integer) As DsProteccionRiesgo Implements IConfiguracionElementoSGR.CargarParametrosPeyRr
        Dim g As GestorPEyRR = GestorPEyRR.getInstance
        Return g.ConsultarParametrosPeyRr(idEmpresa)
    End Function
    ''' <summary>
    ''' Accepts the DsProteccionRiesgo type returned by CargarParametrosPeyRr and passes it to the
    ''' manager unchanged.
    ''' </summary>
    Public Sub GuardarParametrizacionProteccionExistenteRiesgoResidual(ByVal dsEvaluacionAmenazas As DsProteccionRiesgo) Implements IConfiguracionElementoSGR.GuardarParametrizacionProteccionExistenteRiesgoResidual
        Dim g As GestorPEyRR = GestorPEyRR.getInstance
        g.GuardarParametrizacionProteccionExistenteRiesgoResidual(dsEvaluacionAmenazas)
    End Sub

    ''' <summary>
    ''' The interface name GuardarParametrosRespuesta maps to the manager's GuardarRespuesta.
    ''' </summary>
    Public Sub GuardarParametrosRespuesta(ByVal dsRespuesta As DsRespuesta) Implements IConfiguracionElementoSGR.GuardarParametrosRespuesta
        Dim g As GestorRespuesta = GestorRespuesta.getInstance
        g.GuardarRespuesta(dsRespuesta)
    End Sub

    ''' <summary>
    ''' Full company inherent-risk table, as opposed to the single-cell lookup by probability and
    ''' impact values above.
    ''' </summary>
    Public Function ConsultarRiesgoInherente(ByVal idEmpresa As Integer) As DsRiesgoInherente Implements IConfiguracionElementoSGR.ConsultarRiesgoInherente
        Dim g As GestorRiesgoInherente = GestorRiesgoInherente.getInstance
        Return g.ConsultarRiesgoInherente(idEmpresa)
    End Function

    ''' <summary>
    ''' Saves the inherent-risk dataset returned by ConsultarRiesgoInherente.
    ''' </summary>
    Public Sub GuardarParametrizacionRiesgoInherente(ByVal dsRiesgo As DsRiesgoInherente) Implements Configuracion.IConfiguracionElementoSGR.GuardarParametrizacionRiesgoInherente
        Dim g As GestorRiesgoInherente = GestorRiesgoInherente.getInstance
        g.GuardarParametrizacionRiesgoInherente(dsRiesgo)
    End Sub
    ''' <summary>
    ''' Company-scoped vulnerability listing.
    ''' </summary>
    Public Function ConsultarVulnerabilidades(ByVal IdEmpresa As Integer) As DsVulnerabilidad Implements IConfiguracionElementoSGR.ConsultarVulnerabilidades
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        Return g.ConsultarVulnerabilidadesPoridEmpresa(IdEmpresa)
    End Function
    ''' <summary>
    ''' Vulnerability search by text; company first, description second.
    ''' </summary>
    Public Function BuscarVulnerabilidadPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsVulnerabilidad Implements IConfiguracionElementoSGR.BuscarVulnerabilidadPorDescripcion
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        Return g.BuscarVulnerabilidadPorDescripcion(idEmpresa, descripcion)
    End Function
    ''' <summary>
    ''' Vulnerability id first, company second.
    ''' </summary>
    Public Function BuscarVulnerabilidadPorIdentificador(ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsVulnerabilidad Implements IConfiguracionElementoSGR.BuscarVulnerabilidadPorIdentificador
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        Return g.BuscarVulnerabilidadPorIdentificador(idVulnerabilidad, idEmpresa)
    End Function

    ''' <summary>
    ''' Loads one vulnerability by id without a company constraint.
    ''' </summary>
    Public Function CargarVulnerabilidad(ByVal idVulnerabilidad As Integer) As DsVulnerabilidad Implements IConfiguracionElementoSGR.CargarVulnerabilidad
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        Return g.ConsultarVulnerabilidadPoridVulnerabilidad(idVulnerabilidad)
    End Function

    ''' <summary>
    ''' Saves the vulnerability dataset unchanged.
    ''' </summary>
    Public Sub GuardarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad) Implements IConfiguracionElementoSGR.GuardarVulnerabilidad
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        g.GuardarVulnerabilidad(vulnerabilidad)
    End Sub

    ''' <summary>
    ''' Deletes by vulnerability id only; no user id is forwarded.
    ''' </summary>
    Public Sub EliminarVulnerabilidad(ByVal idVulnerabilidad As Integer) Implements IConfiguracionElementoSGR.EliminarVulnerabilidad
        Dim g As GestorVulnerabilidades = GestorVulnerabilidades.getInstance
        g.EliminarVulnerabilidad(idVulnerabilidad)
    End Sub
    ''' <summary>
    ''' Filters by both category and study id, unlike ConsultarRelacionCategoriaAmenaza, which takes
    ''' only the category; both use the same manager.
    ''' </summary>
    Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenaza Implements IConfiguracionElementoSGR.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio
        Dim g As GestorRiesgoAmenaza = GestorRiesgoAmenaza.getInstance
        Return g.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(idCategoriaRiesgo, idEstudio)
    End Function
    ''' <summary>
    ''' Passes the risk-type dataset to its manager unchanged; nothing is returned.
    ''' </summary>
    Public Sub GuardarTipoRiesgo(ByVal tipoRiesgo As DsTipoRiesgo) Implements Configuracion.IConfiguracionElementoSGR.GuardarTipoRiesgo
        Dim g As GestorTipoRiesgo = GestorTipoRiesgo.getInstance
        g.GuardarTipoRiesgo(tipoRiesgo)
    End Sub

#Region "Funciones para Monitoreo"
    ''' <summary>
    ''' Company's treatment-effectiveness scale; one of the five datasets GuardarParametrosMonitoreo
    ''' saves.
    ''' </summary>
    Public Function ConsultarEfectividadAccionesTratamiento(ByVal idEmpresa As Integer) As DsEfectividadTratamiento Implements IConfiguracionElementoSGR.ConsultarEfectividadAccionesTratamiento
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarEfectividadAccionesTratamiento(idEmpresa)
    End Function
    ''' <summary>
    ''' Company's recommendation states; one of the five monitoring datasets.
    ''' </summary>
    Public Function ConsultarEstadoRecomendacion(ByVal idEmpresa As Integer) As DsEstadoRecomendacion Implements IConfiguracionElementoSGR.ConsultarEstadoRecomendacion
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarEstadoRecomendacion(idEmpresa)
    End Function
    ''' <summary>
    ''' Company's risk states; one of the five monitoring datasets.
    ''' </summary>
    Public Function ConsultarEstadoRiesgo(ByVal idEmpresa As Integer) As DsEstadoRiesgo Implements IConfiguracionElementoSGR.ConsultarEstadoRiesgo
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarEstadoRiesgo(idEmpresa)
    End Function
    ''' <summary>
    ''' Company's residual-risk manageability scale; one of the five monitoring datasets.
    ''' </summary>
    Public Function ConsultarManejabilidadRiesgoResidual(ByVal idEmpresa As Integer) As DsManejabilidadRiesgoResidual Implements IConfiguracionElementoSGR.ConsultarManejabilidadRiesgoResidual
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarManejabilidadRiesgoResidual(idEmpresa)
    End Function
    ''' <summary>
    ''' Company's treatment-action priorities; one of the five monitoring datasets.
    ''' </summary>
    Public Function ConsultarPrioridadAccionesTratamiento(ByVal idEmpresa As Integer) As DsPrioridadAccionTratamiento Implements IConfiguracionElementoSGR.ConsultarPrioridadAccionesTratamiento
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarPrioridadAccionesTratamiento(idEmpresa)
    End Function
    ''' <summary>
    ''' Same manager call as ConsultarControles, keyed by control id.
    ''' </summary>
    Public Function ConsultarControlPorIdControl(ByVal idControl As Integer) As DsControl Implements IConfiguracionElementoSGR.ConsultarControlPorIdControl
        Dim g As GestorControl = GestorControl.getInstance
        Return g.ConsultarControlPoridControl(idControl)
    End Function
    ''' <summary>
    ''' Looks up recommendation state by its action-state id alone, with no company filter.
    ''' </summary>
    Public Function ConsultarEstadoRecomedacionPorIdEstadoAccion(ByVal idEstadoAccion As Integer) As DsEstadoRecomendacion Implements IConfiguracionElementoSGR.ConsultarEstadoRecomedacionPorIdEstadoAccion
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccion)
    End Function
    ''' <summary>
    ''' Takes a company and an integer recommendation value and returns the matching
    ''' recommendation-state dataset from the monitoring manager.
    ''' </summary>
    Public Function ConsultarIdentificadorEstadoRecomendacion(ByVal idEmpresa As Integer, ByVal valorRecomendacion As Integer) As DsEstadoRecomendacion Implements IConfiguracionElementoSGR.ConsultarIdentificadorEstadoRecomendacion
        Dim g As GestorMonitoreo = GestorMonitoreo.getInstance
        Return g.ConsultarIdentificadorEstadoRecomendacion(idEmpresa, valorRecomendacion)
    End Function
#End Region

    ''' <summary>
    ''' Loads a single response by its per-company response id, unlike ConsultarRespuesta, which
    ''' lists by company.
    ''' </summary>
    Public Function ConsultarRespuestaPorIdRespuestaEmpresa(ByVal idRespuestaEmpresa As Integer) As DsRespuesta Implements IConfiguracionElementoSGR.ConsultarRespuestaPorIdRespuestaEmpresa
        Dim g As GestorRespuesta = GestorRespuesta.getInstance
        Return g.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
    End Function
    ''' <summary>
    ''' Takes no arguments, so the risk levels returned are not scoped to a company.
    ''' </summary>
    Public Function ConsultarNivelesRiesgo() As DsCriticidad Implements Configuracion.IConfiguracionElementoSGR.ConsultarNivelesRiesgo
        Dim g As GestorCriticidad = GestorCriticidad.getInstance
        Return g.ConsultarNivelesRiesgo
    End Function

    ''' <summary>
    ''' Lists control costs without a company filter.
    ''' </summary>
    Public Function ConsultarCostoControles() As DsCostoControl Implements IConfiguracionElementoSGR.ConsultarCostoControles
        Dim g As GestorCostoControl = GestorCostoControl.getInstance
        Return g.ConsultarCostoControles()
    End Function

    ''' <summary>
    ''' Maps CargarDatosCostoControl to the manager's ConsultarDatosCostoControl; the key is a cost
    ''' factor id.
    ''' </summary>
    Public Function CargarDatosCostoControl(ByVal idFactorCostoControl As Integer) As DsCostoControl Implements IConfiguracionElementoSGR.CargarDatosCostoControl
        Dim g As GestorCostoControl = GestorCostoControl.getInstance
        Return g.ConsultarDatosCostoControl(idFactorCostoControl)
    End Function

    ''' <summary>
    ''' Saves the cost dataset unchanged; nothing is returned.
    ''' </summary>
    Public Sub GuardarCostoControl(ByVal costo As DsCostoControl) Implements IConfiguracionElementoSGR.GuardarCostoControl
        Dim g As GestorCostoControl = GestorCostoControl.getInstance
        g.GuardarCostoControl(costo)
    End Sub

    ''' <summary>
    ''' Deletes one risk model by id through the model manager.
    ''' </summary>
    Public Sub EliminarModeloRiesgo(ByVal idModeloRiesgo As Integer) Implements IConfiguracionElementoSGR.EliminarModeloRiesgo
        Dim g As GestorModeloRiesgo = GestorModeloRiesgo.getInstance
        g.EliminarModeloRiesgo(idModeloRiesgo)
    End Sub
    ''' <summary>
    ''' Loads one risk model by id as DsModRiesgo, the same type ConsultarModRiesgos lists and
    ''' GuardarModeloRiesgo saves.
    ''' </summary>
    Public Function CargarModeloRiesgoPorIdModelo(ByVal IdModeloRiesgo As Integer) As DsModRiesgo Implements IConfiguracionElementoSGR.CargarModeloRiesgoPorIdModelo
        Dim g As GestorModeloRiesgo = GestorModeloRiesgo.getInstance
        Return g.CargarModeloRiesgoPorIdModelo(IdModeloRiesgo)
    End Function
    ''' <summary>
    ''' Saves the model dataset unchanged through the model manager.
    ''' </summary>
    Public Sub GuardarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo) Implements IConfiguracionElementoSGR.GuardarModeloRiesgo
        Dim g As GestorModeloRiesgo = GestorModeloRiesgo.getInstance
        g.GuardarModeloRiesgo(modeloRiesgo)
    End Sub
    ''' <summary>
    ''' Company-scoped control application frequencies, via the manager query of the same name.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl _
    Implements IConfiguracionElementoSGR.ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion
        Dim g As GestorFrecuenciaAplicacionControl = GestorFrecuenciaAplicacionControl.getInstance
        Return g.ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion(idEmpresa)
    End Function

    ''' <summary>
    ''' Three filters forwarded in order: scenario type, company, study.
    ''' </summary>
    Public Function ConsultarEscenariosPorProceso(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer, ByVal idEstudio As Integer) As DsEscenario Implements IConfiguracionElementoSGR.ConsultarEscenariosPorProceso
        Dim g As GestorEscenario = GestorEscenario.getInstance
        Return g.ConsultarEscenariosPorProceso(IdTipoEscenario, IdEmpresa, idEstudio)
    End Function

    ''' <summary>
    ''' Model id first, company second; answered by the model manager, not the category manager.
    ''' </summary>
    Public Function ConsultarCategoriasPorModeloRiesgo(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IConfiguracionElementoSGR.ConsultarCategoriasPorModeloRiesgo
        Dim g As GestorModeloRiesgo = GestorModeloRiesgo.getInstance
        Return g.ConsultarCategoriasPorModeloRiesgo(idModRiesgo, idEmpresa)
    End Function
    ''' <summary>
    ''' Takes no arguments, so the models listed are the same for every company.
    ''' </summary>
    Public Function ConsultarModelos() As DsModelo Implements IConfiguracionElementoSGR.ConsultarModelos
        Dim g As GestorModeloRiesgo = GestorModeloRiesgo.getInstance
        Return g.ConsultarModelos()
    End Function

End Class
