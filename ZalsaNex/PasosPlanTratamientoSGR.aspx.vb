Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Web page for the steps of a risk treatment plan. On first load it makes sure the audited study
''' has one general improvement plan of type 1: it creates the plan with its threat rows, or it
''' recomputes the pertenece flag of the existing threat rows. Its link handlers then redirect to
''' the next pages, passing IdEmpresa and IdPlanAuditoria.
''' </summary>
Public Class PasosPlanTratamientoSGR
    Inherits BasePage

    'CAMBIOS DE TODO EL CONGLOMERADO
    '1.SE CAMBIO "AGENTE" POR "AMENAZ
    Private idEmpresa As Integer
    ''' <summary>
    ''' Fields are rebuilt on every request. Page_Load copies idEmpresa and idPlanAuditoria back
    ''' from their labels so the click handlers, which run on postbacks, still have them.
    ''' </summary>
    Private idPlanAuditoria As Integer
    ''' <summary>
    ''' Set only on first load, and only when a study was found; on postbacks it stays 0.
    ''' CrearPlanMejoramientoGeneral, crearPlanMejoramientoAmenaza and
    ''' actualizarPlanMejoramientoAmenaza read this field rather than a parameter, so it must be set
    ''' before consultarPlanMejoramientoGeneral runs.
    ''' </summary>
    Private idEstudio As Integer
    Private tipoPlan As Integer = 1
    ''' <summary>
    ''' Query string values are read only on the first request and kept in labels, whose text
    ''' persists across postbacks. Assigning Request(...) to an Integer converts the text, so a
    ''' non-numeric value throws here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
                consultarEstudioAuditado(idPlanAuditoria)
                ' consultarEstudioAuditado writes lblIdEstudio only when the audit plan has a
                ' study, so an empty label means no study and the plan setup is skipped.
                If lblIdEstudio.Text <> "" Then
                    idEstudio = lblIdEstudio.Text
                    consultarPlanMejoramientoGeneral(idEstudio)
                End If
            End If
        End If
        ' This block runs on postbacks too, restoring the ids that the redirect handlers
        ' concatenate into their URLs.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads the name from the first company row, so the company id must match at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim empresa As LogicaNegocio.DsEmpresa
        Dim configuracion As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresa = configuracion.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns the label text as Object. Page_Load ignores
    ''' the return and reads lblIdEstudio instead.
    ''' </summary>
    Protected Function consultarEstudioAuditado(ByVal idPlanAuditoria As Integer)
        Dim auditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim dtsEstudioAuditoria As LogicaNegocio.DsEstudioAuditoria
        auditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        dtsEstudioAuditoria = auditoria.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        ' With zero rows the label keeps its earlier text, which is empty on first load.
        If dtsEstudioAuditoria.TblEstudioAuditoria.Count > 0 Then
            lblIdEstudio.Text = dtsEstudioAuditoria.TblEstudioAuditoria(0).idEstudio
        End If
        Return lblIdEstudio.Text
    End Function

    ''' <summary>
    ''' Decides between the update and create paths for the study's general plan of type 1.
    ''' </summary>
    Public Sub consultarPlanMejoramientoGeneral(ByVal idEstudio As Integer)
        Dim existePlanGeneral As LogicaNegocio.DsPlanMejoramientoGeneral
        Dim existePlanAmenaza As LogicaNegocio.DsPlanMejoramientoAmenaza
        Dim planMejorGeneralSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        planMejorGeneralSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        existePlanGeneral = planMejorGeneralSGR.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, 1)

        ' Only a count of exactly one takes the update path; a count of 0 or of 2 both lead to
        ' creating a new general plan.
        If existePlanGeneral.TblPlanMejoramientoGeneral.Count = 1 Then

            lblIdPlanMejoramientoGeneral.Text = existePlanGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
            ' Fetches the threat plan rows already tied to this general plan and study, which the
            ' update recomputes.
            existePlanAmenaza = planMejorGeneralSGR.ConsultarExistenciaPlanMejoramientoAmenaza(CInt(lblIdPlanMejoramientoGeneral.Text), idEstudio)
            actualizarPlanMejoramientoAmenaza(existePlanAmenaza)
        Else
            CrearPlanMejoramientoGeneral()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset for the study in idEstudio with tipoPlan 1 and idMonitoreo 0. The
    ''' save returns the new plan's id, which links the threat rows created next.
    ''' </summary>
    Protected Sub CrearPlanMejoramientoGeneral()
        Dim idPlanGeneral As Integer
        Dim dtsInsertarPlanGeneral As New LogicaNegocio.DsPlanMejoramientoGeneral
        dtsInsertarPlanGeneral.TblPlanMejoramientoGeneral.AddTblPlanMejoramientoGeneralRow(dtsInsertarPlanGeneral.TblPlanMejoramientoGeneral.NewTblPlanMejoramientoGeneralRow())
        dtsInsertarPlanGeneral.TblPlanMejoramientoGeneral(0).idEstudio = idEstudio
        dtsInsertarPlanGeneral.TblPlanMejoramientoGeneral(0).tipoPlan = 1
        dtsInsertarPlanGeneral.TblPlanMejoramientoGeneral(0).idMonitoreo = 0
        Dim planMejorGeneralSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        planMejorGeneralSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        idPlanGeneral = planMejorGeneralSGR.GuardarPlanMejoramientoGeneral(dtsInsertarPlanGeneral)
        crearPlanMejoramientoAmenaza(idPlanGeneral)
    End Sub

    Public Sub crearPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer)
        Dim dtsAmenazas As LogicaNegocio.DsEstudioAmenaza
        Dim planMejorGeneralSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim auditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim i As Integer
        Dim idEstudioAmenaza As Integer

        planMejorGeneralSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        auditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Threats whose protection is not appropriate in the controls-compliance audit for the
        ' study become the plan's initial rows.
        dtsAmenazas = auditoria.ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(idEstudio)

        Dim dtsPlanMejorAmenaza As New LogicaNegocio.DsPlanMejoramientoAmenaza()
        ' Exactly one row is added per loop pass, so i always indexes the row just added.
        i = 0
        For Each estudioAmenaza As LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In dtsAmenazas.TblEstudioAmenaza
            dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)
            idEstudioAmenaza = estudioAmenaza.idEstudioAmenaza
            ' An id of 0 marks each row as new for the save; every new row starts with pertenece
            ' True.
            dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza(i).idPlanMejoramientoAmenaza = 0
            dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza(i).idPlanMejoramientoGeneral = idPlanMejoramientoGeneral
            dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza(i).idEstudioAmenaza = idEstudioAmenaza
            dtsPlanMejorAmenaza.TblPlanMejoramientoAmenaza(i).pertenece = True
            i = i + 1
        Next
        ' An ExceptionLogicaNegocio from the save ends the method quietly and never reaches the
        ' caller; other exception types propagate.
        Try
            planMejorGeneralSGR.GuardarPlanMejoramientoAmenaza(dtsPlanMejorAmenaza)
        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a dataset that mirrors the existing threat rows, keeping each row's
    ''' idPlanMejoramientoAmenaza and setting pertenece from the threat's current protection value.
    ''' Threats with no protection value found are left out of the save.
    ''' </summary>
    Public Sub actualizarPlanMejoramientoAmenaza(ByVal existePlanAmenaza As LogicaNegocio.DsPlanMejoramientoAmenaza)
        Dim planMejorGeneralSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim auditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim existePPlanGeneral As LogicaNegocio.DsPlanMejoramientoGeneral
        Dim i As Integer
        Dim idPlanMejoramientoGeneral As Object

        planMejorGeneralSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        auditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' Queries the general plan again instead of reading lblIdPlanMejoramientoGeneral. It reads
        ' row 0, which relies on the caller having found exactly one plan.
        existePPlanGeneral = planMejorGeneralSGR.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, 1)

        idPlanMejoramientoGeneral = existePPlanGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral

        Dim nuevoPlanAmenaza As New LogicaNegocio.DsPlanMejoramientoAmenaza
        i = 0
        For Each existeAgent As LogicaNegocio.DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In existePlanAmenaza.TblPlanMejoramientoAmenaza.Rows
            Dim idEstudioAmenaza As Integer
            idEstudioAmenaza = existeAgent.idEstudioAmenaza
            Dim consultarValorProteccion As LogicaNegocio.DsEstudioAmenaza
            consultarValorProteccion = auditoria.ConsultarValorProteccionAmenazaParaAuditoria(idEstudioAmenaza)
            ' i advances only when a row is added, so skipped threats do not leave gaps between
            ' the index and the new rows.
            If consultarValorProteccion.TblEstudioAmenaza.Count > 0 Then
                Dim valorProteccion As Integer
                valorProteccion = consultarValorProteccion.TblEstudioAmenaza(0).valorProteccion
                nuevoPlanAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(nuevoPlanAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow())
                ' All four branches reduce to pertenece = (valorProteccion <>
                ' DentroDeLoAceptable), and idPlanMejoramientoAmenaza does not change the outcome.
                ' For example, a saved row (id 7) whose value is now DentroDeLoAceptable gets
                ' False, and an unsaved row (id 0) with any other value gets True.
                If existeAgent.idPlanMejoramientoAmenaza <> 0 And Not valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable Then
                    nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).pertenece = True
                ElseIf existeAgent.idPlanMejoramientoAmenaza = 0 And Not valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable Then
                    nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).pertenece = True
                ElseIf existeAgent.idPlanMejoramientoAmenaza <> 0 And valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable Then
                    nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).pertenece = False
                ElseIf existeAgent.idPlanMejoramientoAmenaza = 0 And valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable Then
                    nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).pertenece = False
                End If
                ' idPlanMejoramientoGeneral is held as an Object, so it is converted to an Integer
                ' here.
                nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).idPlanMejoramientoGeneral = CInt(idPlanMejoramientoGeneral)
                nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).idPlanMejoramientoAmenaza = existeAgent.idPlanMejoramientoAmenaza
                nuevoPlanAmenaza.TblPlanMejoramientoAmenaza(i).idEstudioAmenaza = idEstudioAmenaza
                i = i + 1
            End If
        Next

        ' Every recomputed row is sent in one save call, which is not wrapped in a Try.
        planMejorGeneralSGR.GuardarPlanMejoramientoAmenaza(nuevoPlanAmenaza)
    End Sub

    ''' <summary>
    ''' idEmpresa comes from the field restored in Page_Load, while the audit plan id is taken
    ''' straight from its label text.
    ''' </summary>
    Protected Sub lnkDefinicionPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDefinicionPlan.Click
        Response.Redirect("ListarAmenazasParaAccionTratamientoSGR.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkPlaneacionSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPlaneacionSeguimiento.Click
        Response.Redirect("ListarAmenazasParaPlanTratamientoCumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkEjecucionSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEjecucionSeguimiento.Click
        Response.Redirect("EjecutarPlanSeguimientoCumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The return URL uses both restored fields and always passes Opcion=1.
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&Opcion=" + CStr(1))
    End Sub

End Class
