Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class EditarAccionMejoramientoAuditoria
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idAccionMejoramientoAuditoria As Integer
    Dim idPlanMejoramientoAuditoria As Integer
    Dim idCapitulo As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        btnVolver.Visible = True
        btnAgregar.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                ' obtengo el id de la empresa
                idEmpresa = Request("IdEmpresa")
                ' lleno los combobox de alternativa y prioridad
                cargarCombos(idEmpresa)
                ' obtiene el nombre de la empresa de la ruta
                CargarNombreEmpresa(idEmpresa)
                ' Consulto el plan de mejoramiento activo
                Me.idPlanAuditoria = Me.consultarAuditoriaActual(Me.idEmpresa)
                ' Me aseguro de enviar el idEmpresa a los links
                lblIdEmpresa.Text = idEmpresa
            End If


            If Not IsNothing(Request("IdPlanMejoramientoAuditoria")) Then
                ' obtengo el id del plan de mejoramiento de auditoria al que pertenece esta accion de tratamiento
                Me.idPlanMejoramientoAuditoria = Request("IdPlanMejoramientoAuditoria")
                Me.idCapitulo = Me.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(Me.idPlanMejoramientoAuditoria)
                lblIdCapitulo.Text = Me.idCapitulo
                ' CONSULTAR LAS INCONFORMIDADES DE ESE CAPITULO
                ConsultarMotivosIncumplimientoPorCapitulo(Me.idCapitulo, Me.idPlanAuditoria)
                ' Me aseguro de enviar el id del plan de mejoramiento a los links
                lblIdPlanMejoramientoAuditoria.Text = idPlanMejoramientoAuditoria
            End If

            If Not IsNothing(Request("IdAccionMejoramientoAuditoria")) Then
                ' obtengo el id de la accion de mejoramiento de auditoria para poder cargar sus datos en los controles
                idAccionMejoramientoAuditoria = Request("IdAccionMejoramientoAuditoria")
                ' Me aseguro de enviar el idAccionMejoramientoAuditoria a los links
                lblIdAccionMejoramientoAuditoria.Text = idAccionMejoramientoAuditoria
                ' No se debe permitir asociar la accion a otras iNCONFORMIDADes
                btnRelacionarAcciones.Visible = False
                'Procedo a hacer la consulta 
                ConsultaAccionMejoramiento(Me.idAccionMejoramientoAuditoria)
            End If

        End If
        ' Evaluo si las variables deben reconstruirse desde los linkbuttons del gridview
        If Not lblIdEmpresa.Text = "" Then
            Me.idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            Me.idPlanAuditoria = CType(lblIdPlanAuditoria.Text, Integer)
        End If
        If Not lblIdPlanMejoramientoAuditoria.Text = "" Then
            Me.idPlanMejoramientoAuditoria = CType(lblIdPlanMejoramientoAuditoria.Text, Integer)
        End If
        If Not lblIdAccionMejoramientoAuditoria.Text = "" Then
            Me.idAccionMejoramientoAuditoria = CType(lblIdAccionMejoramientoAuditoria.Text, Integer)
        End If
        If Not lblIdCapitulo.Text = "" Then
            Me.idCapitulo = CType(lblIdCapitulo.Text, Integer)
        End If


    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Consulta el nombre de la empresa, para mostrarlo en el control respectivo.
    ''' </summary>
    ''' <since>10/03/2010</since>
    ''' <remarks>Si no encuentra ningun nombre de empresa que corresponda al id, no muestra
    ''' ningun nombre.</remarks>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim empresa As IConfiguracionEmpresa
        empresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = empresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Consulta la auditoría actual con criterio de búsqueda 1
    ''' </summary>
    ''' <since>28/07/2010</since>
    ''' <param name="idEmpresa">identificador de la empresa en sesion</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)


        Dim planeacionAuditoria As PlaneacionAuditoria.IPlaneacionAuditoria
        planeacionAuditoria = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), PlaneacionAuditoria.IPlaneacionAuditoria)
        Dim ds As DsPlanAuditoria

        ds = planeacionAuditoria.CargarAuditoriaActual(idEmpresa, 1)
        If ds.TblPlanAuditoria.Count > 0 Then
            Me.lblIdPlanAuditoria.Text = ds.TblPlanAuditoria(0).idPlanAuditoria
        End If
        Return lblIdPlanAuditoria.Text
    End Function

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Llena el combobox con los posibles valores que puede tomar la alternativa de tratamiento, y otro para la prioridad
    ''' </summary>
    ''' <since>05/04/2010</since>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Private Sub cargarCombos(idEmpresa As Integer)
        ' cargo el combo de prioridad
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR
        ConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa
        ConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        ' consulto las prioridades de la recomendación
        Dim ds As DsPrioridadAccionTratamiento
        ds = ConfiguracionElementoSGR.ConsultarPrioridadAccionesTratamiento(idEmpresa)

        Me.drpPrioridad.DataSource = ds
        Me.drpPrioridad.DataTextField = ds.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        Me.drpPrioridad.DataValueField = ds.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        Me.drpPrioridad.DataBind()
        Call WebCambios.adicionaVacioADropDown(drpPrioridad)

        ' consulto la alternativa de la recomendación
        Dim dsAlternativa As DsAlternativaTratamiento
        dsAlternativa = ConfiguracionElementoSGR.ConsultarAlternativaTratamiento(idEmpresa)

        Me.drpAlternativaTratamiento.DataSource = dsAlternativa
        Me.drpAlternativaTratamiento.DataTextField = dsAlternativa.TblAlternativaTratamiento.AlternativaColumn.ColumnName
        Me.drpAlternativaTratamiento.DataValueField = dsAlternativa.TblAlternativaTratamiento.idAlternativaColumn.ColumnName
        Me.drpAlternativaTratamiento.DataBind()

        Call WebCambios.adicionaVacioADropDown(drpAlternativaTratamiento)
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Consulta la Accion con un identificador unico que se envio por la ruta
    ''' </summary>
    ''' <since>05/04/2010</since>
    ''' <param name="idAccionMejoramientoAuditoria">identificador de la accion auditoria</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub ConsultaAccionMejoramiento(idAccionMejoramientoAuditoria As Integer)
        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsAuditoriaSGR As DsAccionMejoramientoCapitulo
        dsAuditoriaSGR = auditoriaSGR.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)

        Me.txtDescAccionTratamiento.Text = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).descripcionAccion
        Me.txtDetalleAccionTratamiento.Text = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).detalleAccion
        Me.drpAlternativaTratamiento.SelectedValue = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idAlternativa
        Me.drpPrioridad.SelectedValue = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idPrioridad
        Me.lblIdEstadoAccion.Text = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idEstadoAccion
        Me.lblIdPlanMejoramientoAuditoria.Text = dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria
        ' obtengo la informacion del capitulo al que pertenece esta acción
        Me.idCapitulo = CInt(Me.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(CType(lblIdPlanMejoramientoAuditoria.Text, Integer)))

        ' aqui se realiza la consulta del gridview segun el capitulo que retorno la linea anterior
        Me.ConsultarMotivosIncumplimientoPorCapitulo(idCapitulo, idPlanAuditoria)
    End Sub


    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' llama al método que valida la cantidad de caracteres que hay en el control respectivo
    ''' </summary>
    ''' <since>16/08/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub cvDescAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescAccionTratamiento.ServerValidate

        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescAccionTratamiento.MaxLength)
        cvDescAccionTratamiento.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), Me.txtDescAccionTratamiento.MaxLength)

    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' llama al método que valida la cantidad de caracteres que hay en el control respectivo
    ''' </summary>
    ''' <since>16/08/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub cvDetalleAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAccionTratamiento.ServerValidate

        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDetalleAccionTratamiento.MaxLength)
        cvDetalleAccionTratamiento.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), Me.txtDetalleAccionTratamiento.MaxLength)

    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Se guarda o se actualiza una accion de mejoramiento
    ''' </summary>
    ''' <since>05/04/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If Not Page.IsValid Then
            Return
        End If
        GuardarAccionMejoramiento()
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Guarda la accion de mejoramiento con los datos ingresados en los controles
    ''' </summary>
    ''' <since>05/04/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub GuardarAccionMejoramiento()

        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsAuditoriaSGR As DsAccionMejoramientoCapitulo

        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR
        ConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        dsAuditoriaSGR = New DsAccionMejoramientoCapitulo()
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo.AddTblAccionMejoramientoCapituloRow(dsAuditoriaSGR.TblAccionMejoramientoCapitulo.NewTblAccionMejoramientoCapituloRow)

        ' si el id de la accion esta lleno es porque se esta actualizando, por lo tanto mantengo los demas datos
        If Not lblIdAccionMejoramientoAuditoria.Text = "" Then
            dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria = CType(lblIdAccionMejoramientoAuditoria.Text, Integer)
            dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idEstadoAccion = CType(lblIdEstadoAccion.Text, Integer)
        Else
            ' si el id esta vacio es porque lo creamos en este ASPX, se debe poner el estado de la recomendación en pendiente
            ' dado que no proviene de la auditoria
            dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria = 0

            Dim idEstadoRecomendacion As Integer
            Dim dsEstadoRecomendacion As DsEstadoRecomendacion
            Dim estadoID As Integer = 3 ' estado pendiente
            dsEstadoRecomendacion = ConfiguracionElementoSGR.ConsultarIdentificadorEstadoRecomendacion(Me.idEmpresa, estadoID)
            idEstadoRecomendacion = dsEstadoRecomendacion.TblEstadoRecomendacion(0).idEstadoAccion
            lblIdEstadoAccion.Text = idEstadoRecomendacion

        End If
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria = CType(lblIdPlanMejoramientoAuditoria.Text, Integer)
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).descripcionAccion = txtDescAccionTratamiento.Text
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).detalleAccion = txtDetalleAccionTratamiento.Text
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idAlternativa = CType(drpAlternativaTratamiento.SelectedValue, Integer)
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idPrioridad = CType(drpPrioridad.SelectedValue, Integer)
        dsAuditoriaSGR.TblAccionMejoramientoCapitulo(0).idEstadoAccion = CType(lblIdEstadoAccion.Text, Integer)


        Try
            auditoriaSGR.GuardarAccionMejoramientoAuditoriaParaCumplNormas(dsAuditoriaSGR)
            Me.lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnAceptar.Visible = False
            btnAgregar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch exLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
            btnAceptar.Visible = True
            btnAgregar.Visible = False
        End Try


    End Sub
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Consulta la informacion del capitulo al que pertenece el plan de mejoramiento de auditoria
    ''' </summary>
    ''' <since>06/04/2010</since>
    ''' <transacciones>ConsultaDatosCapituloPorIdPlanMejoramientoAuditoria</transacciones>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria As Integer)
        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsCapitulo As DsCapitulo
        dsCapitulo = auditoriaSGR.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria)
        lblDatosCapitulo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblCapitulo"), String)) & ":" & dsCapitulo.TblCapitulo(0).idCapitulo & "-" & dsCapitulo.TblCapitulo(0).descripcionCapitulo
        lblIdCapitulo.Text = dsCapitulo.TblCapitulo(0).idCapitulo

        Return lblIdCapitulo.Text
    End Function

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Consulta las incumplimientos por capitulo relacionados con la auditoria que se realizo
    ''' </summary>
    ''' <since>06/04/2010</since>
    ''' <transacciones>ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas</transacciones>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub ConsultarMotivosIncumplimientoPorCapitulo(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer)
        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim motivoIncumplimientoSgr As DsMotivoIncumplimientoSgr
        motivoIncumplimientoSgr = auditoriaSGR.ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(idCapitulo, idPlanAuditoria)

        gvMotivosIncumplimiento.DataSource = motivoIncumplimientoSgr
        gvMotivosIncumplimiento.DataBind()
        gvMotivosIncumplimiento.Visible = True
    End Sub


    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Abre el grid view que permite elegir la acción  posible a relacionar
    ''' </summary>
    ''' <since>06/04/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnRelacionarAcciones_Click(sender As Object, e As EventArgs) Handles btnRelacionarAcciones.Click
        btnRelacionarAcciones.Visible = False
        txtDescAccionTratamiento.Visible = False
        txtDetalleAccionTratamiento.Visible = False
        drpAlternativaTratamiento.Visible = False
        drpPrioridad.Visible = False
        btnAceptar.Visible = False


        lblDescAccionTratamiento.Visible = False
        lblDetalleAccionTratamiento.Visible = False


        rfvDescAccionTratamiento.Visible = False
        rfvDetalleAccionTratamiento.Visible = False
        rfvPrioridad.Visible = False
        rfvAlternativa.Visible = False

        lblAlternativaTratamiento.Visible = False
        lblPrioridad.Visible = False

        lblAsterisco.Visible = False
        lblAsterisco0.Visible = False
        lblAsterisco1.Visible = False
        lblAsterisco2.Visible = False


        btnCancelar.Visible = False
        btnVolver.Visible = False
        btnAgregar.Visible = False

        gvMotivosIncumplimiento.Visible = False
        btnVolverConsulta.Visible = True

        ' consulta
        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsAuditoriaSGR As DsAccionMejoramientoCapitulo
        dsAuditoriaSGR = auditoriaSGR.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(idEmpresa)
        If dsAuditoriaSGR.TblAccionMejoramientoCapitulo.Count > 0 Then
            gvListaAccionesTratamiento.DataSource = dsAuditoriaSGR
            gvListaAccionesTratamiento.DataBind()
            gvListaAccionesTratamiento.Visible = True
            btnVolverConsulta.Visible = True
        Else
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoAccionDefinida"), String))
            lblExito.Visible = True
        End If


        'Fin resultados consulta
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Carga en los controles la acción de mejoramiento elegida en el grid view
    ''' </summary>
    ''' <since>01/04/2010</since>
    ''' <param name="sender">Objeto que indica quién invocó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub gvListaAccionesTratamiento_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaAccionesTratamiento.RowCommand
        If e.CommandName = "VER ACCIONES" Then
            Dim index As String = CType(e.CommandArgument, String)

            Dim linkButton As LinkButton
            Dim row As GridViewRow
            linkButton = CType(e.CommandSource, LinkButton)
            row = CType(linkButton.NamingContainer, GridViewRow)
            Dim lblDescripcionAccion As Label = CType(row.FindControl("lblDescripcionAccion"), Label)
            Dim lblDetalleAccion As Label = CType(row.FindControl("lblDetalleAccion"), Label)
            Dim lblIdPrioridad As Label = CType(row.FindControl("lblIdPrioridad"), Label)

            lblIdAccionMejoramientoAuditoria.Text = ""
            txtDescAccionTratamiento.Text = lblDescripcionAccion.Text
            txtDetalleAccionTratamiento.Text = lblDetalleAccion.Text
            drpPrioridad.SelectedValue = lblIdPrioridad.Text

            gvListaAccionesTratamiento.Visible = False
            btnAceptar.Visible = True
            btnCancelar.Visible = True
            txtDescAccionTratamiento.Visible = True
            txtDetalleAccionTratamiento.Visible = True
            drpAlternativaTratamiento.Visible = True
            drpPrioridad.Visible = True
            btnAceptar.Visible = True


            lblDescAccionTratamiento.Visible = True
            lblDetalleAccionTratamiento.Visible = True

            rfvDescAccionTratamiento.Visible = True
            rfvDetalleAccionTratamiento.Visible = True
            rfvPrioridad.Visible = True
            rfvAlternativa.Visible = True


            lblAlternativaTratamiento.Visible = True
            lblPrioridad.Visible = True

            btnVolverConsulta.Visible = False


            gvMotivosIncumplimiento.Visible = True

            txtDescAccionTratamiento.Focus()

        End If
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' permite ir a la pagina donde se definen las nuevas acciones
    ''' </summary>
    ''' <since>29/03/2010</since>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarAccionMejoramientoAuditoria.aspx?IdPlanMejoramientoAuditoria=" & idPlanMejoramientoAuditoria & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Cancela el agregar una nueva recomendación, y vuelve a la página de donde vino.
    ''' </summary>
    ''' <since>06/04/2010</since>
    '''<param name="sender">Objeto que indica quién invocó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Vuelve al llamado original 
    ''' </summary>
    ''' <since>05/07/2010</since>
    ''' <param name="sender">Objeto que indica quién invocó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnVolverConsulta_Click(sender As Object, e As EventArgs) Handles btnVolverConsulta.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    ''' <summary>
    ''' Vuelve a la página de donde proviene.
    ''' </summary>
    ''' <since>26/03/2010</since>
    ''' <param name="sender">Objeto que indica quién invocó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    ''' ********************************************************************************************************
    ''' ********************************************************************************************************
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarCapitulosParaDefinirPlanMejoramiento.aspx?IdPlanAuditoria=" & idPlanAuditoria & "&IdEmpresa=" & idEmpresa)
    End Sub


End Class
