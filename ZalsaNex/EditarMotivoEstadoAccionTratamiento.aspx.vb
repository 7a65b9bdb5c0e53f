' Lets a user create or edit one reason text attached to a treatment action and then save it
' through the stage-four risk service. On the first load, query parameters pick the reason, the
' action and the study to show. The resulting ids are written into hidden labels, and every later
' request reads them back into the private fields. The save, add-another and back handlers all
' rely on those restored fields. Saving sends a one-row dataset, where a reason id of 0 marks a
' new record and any other id an existing one.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class EditarMotivoEstadoAccionTratamiento
    Inherits BasePage

    ''' <summary>
    ''' These fields are not kept between requests by themselves; Page_Load refills them from the id
    ''' labels on every request before any click handler runs.
    ''' </summary>
    Private idEstudio As Integer
    Private idEstadoAccion As Integer
    Private idAccionTratamiento As Integer
    Private idMotivoEstadoRecomendacion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request, and only a business-logic failure in
        ' AgregarMotivo shows it again.
        ucErroresLN.Visible = False

        If IsPostBack = False Then

            ' When editing, the action id comes from the stored reason row.
            If IsNothing(Request.Params("IdMotivoEstadoRecomendacion")) = False Then
                idMotivoEstadoRecomendacion = CType(Request.Params("IdMotivoEstadoRecomendacion"), Integer)
                idAccionTratamiento = CargarMotivo(idMotivoEstadoRecomendacion)
            End If

            ' An explicit IdAccionTratamiento parameter wins over the one taken from the reason,
            ' and the action is then loaded a second time.
            If IsNothing(Request("IdAccionTratamiento")) = False Then
                idAccionTratamiento = CType(Request("IdAccionTratamiento"), Integer)
                CargarAccionTratamiento(idAccionTratamiento)
            End If

            If IsNothing(Request.Params("IdEstudio")) = False Then
                idEstudio = CType(Request.Params("IdEstudio"), Integer)
                ObtenerIdEmpresaPorIdEstudio(idEstudio)
            End If

            If IsNothing(Request("IdEstadoAccion")) = False Then
                idEstadoAccion = CType(Request("IdEstadoAccion"), Integer)
            End If

            ' Ids that are absent from the query stay at 0, so lblIdMotivoEstadoRecomendacion
            ' holds "0" in add mode, and AgregarMotivo tests exactly that.
            lblIdEstudio.Text = idEstudio
            lblIdAccionTratamiento.Text = idAccionTratamiento
            lblIdMotivoEstadoRecomendacion.Text = idMotivoEstadoRecomendacion
            lblIdEstadoAccion.Text = idEstadoAccion

        End If

        ' The labels carry the ids from the first load into postbacks. An empty label leaves the
        ' field at 0.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If

        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
        End If

        If lblIdMotivoEstadoRecomendacion.Text <> "" Then
            idMotivoEstadoRecomendacion = CType(lblIdMotivoEstadoRecomendacion.Text, Integer)
        End If

        If lblIdEstadoAccion.Text <> "" Then
            idEstadoAccion = CType(lblIdEstadoAccion.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Fills the reason text and keeps the stored seleccionado flag in lblSeleccionado so it
    ''' survives an edit. It also renders the linked action and returns that action's id.
    ''' </summary>
    Private Function CargarMotivo(ByVal idMotivoEstadoRecomendacion As Integer) As Integer

        Dim servicioSIGER As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsMotivoEstadoRecomendacion As DsMotivoEstadoRecomendacion

        dsMotivoEstadoRecomendacion = servicioSIGER.CargarMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
        ' Only row 0 is read; an empty result table makes this index throw.
        txtDescripcionMotivo.Text = dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo
        lblIdAccionTratamiento.Text = dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idAccionTratamiento
        lblSeleccionado.Text = dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).seleccionado
        CargarAccionTratamiento(CType(lblIdAccionTratamiento.Text, Integer))
        Return CType(lblIdAccionTratamiento.Text, Integer)

    End Function

    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMotivo.Click

        If Page.IsValid Then
            AgregarMotivo()
        End If

    End Sub

    Private Sub AgregarMotivo()

        Dim dsMotivoEstadoRecomendacion As DsMotivoEstadoRecomendacion
        Dim servicioSIGER As ISistemaGestionRiesgosEtapaCuatro

        dsMotivoEstadoRecomendacion = New DsMotivoEstadoRecomendacion
        ' One blank row is added so that index 0 exists for the assignments below.
        dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion.AddTbMotivoEstadoRecomendacionRow(dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion.NewTbMotivoEstadoRecomendacionRow)

        ' For example, "12" keeps id 12 and the stored seleccionado value, while "0" sends id 0
        ' with seleccionado False, so the service receives a new record.
        If lblIdMotivoEstadoRecomendacion.Text <> 0 Then
            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion = CType(lblIdMotivoEstadoRecomendacion.Text, Integer)
            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).seleccionado = CType(lblSeleccionado.Text, Boolean)
        Else
            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion = 0
            dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).seleccionado = False
        End If

        dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
        dsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo = txtDescripcionMotivo.Text

        servicioSIGER = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Try
            ' On success the page switches from the save and cancel buttons to add-another and
            ' back, so the same form cannot be submitted twice.
            servicioSIGER.GuardarMotivoEstadoRecomendacion(dsMotivoEstadoRecomendacion)
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False
        End Try

    End Sub

    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)

        Dim servicioSIGER As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAccionTratamiento As DsAccionTratamiento
        Dim tipoPlan As Integer

        dsAccionTratamiento = servicioSIGER.CargarAccionTratamiento(idAccionTratamiento)
        ' ObtenerTipoPlan also shows the heading and step labels matching the plan type, so
        ' calling it has side effects on the page.
        tipoPlan = ObtenerTipoPlan(dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza)

        ' Plan type 4 selects the lblAccionTratamiento caption, and any other value selects
        ' lblAccionMejoramiento; the description is the same in both cases.
        If tipoPlan = 4 Then
            lblAccionTratamiento.Text = Me.GetGlobalResourceObject("Idioma", "lblAccionTratamiento") & " " & idAccionTratamiento & " :"
            lblDescripcionAccionTratamiento.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        Else
            lblAccionTratamiento.Text = Me.GetGlobalResourceObject("Idioma", "lblAccionMejoramiento") & " " & idAccionTratamiento & " :"
            lblDescripcionAccionTratamiento.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        End If

    End Sub

    Private Sub ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim servicioSIGER As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioSIGER.CargarEstudio(idEstudio)

        ' Only the first study row is read, to show the company and study names.
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
    End Sub

    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' The parameters omit IdMotivoEstadoRecomendacion, so the page reopens blank in add mode
        ' for the same action.
        Response.Redirect("EditarMotivoEstadoAccionTratamiento.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEstudio=" & idEstudio & "&IdEstadoAccion=" & idEstadoAccion)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target is whatever URL the session key paginaVolver holds.
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionarMotivoEstadoAccion.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEstudio=" & idEstudio & "&IdEstadoAccion=" & idEstadoAccion)
    End Sub

    ''' <summary>
    ''' Returns the plan's tipoPlan from row 0 and, as a side effect, makes visible either the
    ''' step-four set of labels (type 4) or the step-seven set (any other type).
    ''' </summary>
    Private Function ObtenerTipoPlan(ByVal idPlanMejoramientoAmenaza As Integer) As Integer

        Dim servicio As ISistemaGestionRiesgosEtapaCuatro
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim tipoPlan As Integer

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        dsPlanMejoramientoAmenaza = servicio.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
        tipoPlan = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).tipoPlan

        If tipoPlan = 4 Then
            lblRutaCuatro.Visible = True
            lblPasoCuatro.Visible = True
            lblMantenimientoMotivoEstadoAT.Visible = True
        Else
            lblRutaSiete.Visible = True
            lblPasoSiete.Visible = True
            lblMantenimientoMotivoEstadoAM.Visible = True
        End If

        Return tipoPlan

    End Function

End Class
