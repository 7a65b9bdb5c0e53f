' Shows the controls linked to one risk study for a company and, on demand, the threats, risk
' categories, scenarios or objectives tied to a selected control. On first load Page_Load reads
' the company and study ids from the request and stores them in hidden labels. It then fills the
' study header, which decides whether the step status must be updated, and binds the control list.
' On every request the ids are read back from those labels into fields, so the grid commands,
' paging and navigation buttons work on the same study. Service objects are fetched from
' LocalizadorServicios in each handler rather than kept between requests.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Page fields are rebuilt on every request, so any value needed after a postback must come back
''' through the labels that Page_Load reads.
''' </summary>
Public Class AlcanceControlesPorEstudio
    Inherits BasePage

    'Declaracion de Variables
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Restored from lblIdEstudio in Page_Load, which runs before the grid and button events. Those
    ''' events therefore see the study chosen on first load, or 0 if none was given.
    ''' </summary>
    Dim idEstudio As Integer
    ''' <summary>
    ''' Set only by obtenerNombreEmpresaAndEstudio and read by cargarControles in the same
    ''' first-load request. It is False on every postback.
    ''' </summary>
    Dim actualizarEstado As Boolean

    ''' <summary>
    ''' Carga de la pagina AlcanceControlesPorEstudio. 
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Se oculta los errores de la logica de negocio de la interfaz
        ucErroresLN.Visible = False
        ' Request ids are parsed only on the first visit; CInt throws if a present value is not
        ' numeric.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            'Carga de datos apenas se accede a la pagina 
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = CStr(idEstudio)
                ' Must run before cargarControles, because it sets actualizarEstado, which
                ' cargarControles reads.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                cargarControles(idEstudio)
            End If
        End If

        ' Runs on every request, including the first, so the fields always match the stored
        ' labels; an empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Método que consulta el nombre de la empresa y del estudio
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ' The study is expected to exist: row 0 of TblEstudio is read directly, and an empty table
        ' raises an exception here.
        dsEstudio = servicio.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        ' Only an unfinished study enables the status update; a finished one leaves the flag at
        ' its default False.
        If (dsEstudio.TblEstudio(0).terminado = False) Then
            Me.actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Método que llena la lista de controles relacionados con el estudio seleccionado. 
    ''' </summary> 
    Protected Sub cargarControles(ByVal idEstudio As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaCinco
        Dim dsAlcance As DsAlcanceControles

        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), ISistemaGestionRiesgosEtapaCinco)
        ' The same query is repeated in gvListaControles_PageIndexChanging, so both bind the grid
        ' from identical data.
        dsAlcance = servicio.ConsultarAlcanceControlesPorEstudio(idEstudio)
        gvListaControles.DataSource = dsAlcance
        gvListaControles.DataBind()

        gvListaControles.Visible = True

        'Si el perfil del usuario no es de tipo auditoria y se habilito la edicion del paso 
        Dim sesionActual As Sesion
        sesionActual = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Both conditions must hold. For example, profile 3 with an unfinished study triggers the
        ' update, while profile 6 or a finished study does not. Because this runs only from the
        ' first-load path, paging and postbacks never repeat the update.
        If (sesionActual.IdPerfil <> 6) And (Me.actualizarEstado) Then
            servicio.ActualizarEstadoParaAlcanceControlesPorEstudio(idEstudio)
        End If


    End Sub

    ''' <summary>
    ''' Método de acceso a la lista y consultas y almacenamiento en grid
    ''' </summary> 
    Protected Sub gvListaControles_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaControles.RowCommand

        Dim servicio As ISistemaGestionRiesgosEtapaCinco
        Dim servicioControl As IConfiguracionElementoSGR
        Dim idControl As Integer

        ' Both services are fetched even when the command matches no branch.
        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), ISistemaGestionRiesgosEtapaCinco)
        servicioControl = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Try
            ' Each of the four commands follows the same pattern: it parses the control id from
            ' CommandArgument, binds one detail grid for the current study and that control, shows
            ' only that grid, and fills lblDatos. Unknown command names leave the page unchanged.
            If (e.CommandName = "VERAMENAZAS") Then

                idControl = CInt(e.CommandArgument)
                Dim dsAmenazas As DsAlcanceControles
                dsAmenazas = servicio.ConsultarDatosAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)
                gvListaAmenazas.DataSource = dsAmenazas
                gvListaAmenazas.DataBind()

                gvListaAmenazas.Visible = True
                gvListaObjetivos.Visible = False
                gvListaCategoriaRiesgo.Visible = False
                gvListaEscenarios.Visible = False

                Dim dsControl As DsControl
                dsControl = servicioControl.ConsultarControles(idControl)
                ' The heading is the localized caption followed by the control id and description.
                ' For example, control 12 yields "<caption>: 12-<description>". Row 0 of
                ' TblControl must exist.
                lblDatos.Text = CStr(GetGlobalResourceObject("Idioma", "lblAmenazaControl") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl)
                lblDatos.Visible = True
                Return

            End If

            If (e.CommandName = "VERCATEGORIAS") Then
                idControl = CInt(e.CommandArgument)
                Dim dsCategorias As DsAlcanceControles
                dsCategorias = servicio.ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(idEstudio, idControl)
                gvListaCategoriaRiesgo.DataSource = dsCategorias
                gvListaCategoriaRiesgo.DataBind()

                gvListaAmenazas.Visible = False
                gvListaObjetivos.Visible = False
                gvListaCategoriaRiesgo.Visible = True
                gvListaEscenarios.Visible = False

                Dim dsControl As DsControl
                dsControl = servicioControl.ConsultarControles(idControl)
                lblDatos.Text = CStr(GetGlobalResourceObject("Idioma", "lblAmenazaCategoria") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl)
                lblDatos.Visible = True
                Return
            End If

            If (e.CommandName = "VERESCENARIOS") Then
                idControl = CInt(e.CommandArgument)
                Dim dsEscenarios As DsAlcanceControles
                dsEscenarios = servicio.ConsultarDatosEscenariosPorIdEstudioAndIdControl(idEstudio, idControl)
                gvListaEscenarios.DataSource = dsEscenarios
                gvListaEscenarios.DataBind()

                gvListaAmenazas.Visible = False
                gvListaObjetivos.Visible = False
                gvListaCategoriaRiesgo.Visible = False
                gvListaEscenarios.Visible = True

                Dim dsControl As DsControl
                dsControl = servicioControl.ConsultarControles(idControl)
                lblDatos.Text = CStr(GetGlobalResourceObject("Idioma", "lblAmenazaEscenario") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl)
                lblDatos.Visible = True
                Return
            End If

            ' Being the last branch, this one needs no Return to skip the others.
            If (e.CommandName = "VEROBJETIVOS") Then
                idControl = CInt(e.CommandArgument)
                Dim dsObjetivos As DsAlcanceControles
                dsObjetivos = servicio.ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(idEstudio, idControl)
                gvListaObjetivos.DataSource = dsObjetivos
                gvListaObjetivos.DataBind()

                gvListaAmenazas.Visible = False
                gvListaObjetivos.Visible = True
                gvListaCategoriaRiesgo.Visible = False
                gvListaEscenarios.Visible = False

                Dim dsControl As DsControl
                dsControl = servicioControl.ConsultarControles(idControl)
                lblDatos.Text = CStr(GetGlobalResourceObject("Idioma", "lblControlObjetivos") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl)
                lblDatos.Visible = True
            End If

        Catch ex As ExceptionLogicaNegocio
            'Si se genera una exception de logica de negocio
            'se hace visible el panel de errores y se llena
            'el objeto de errores de la logica de negocio.
            ucErroresLN.Visible = True
            ' Only business-logic exceptions are shown in the error panel; any other exception
            ' propagates out of the handler.
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The ids come from the fields restored in Page_Load, so the report opens for the study
        ' shown here.
        Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesEnElEGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("AlcanceControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    ''' <summary>
    ''' Método que permite ir por una página en especifico del gridview
    ''' </summary> 
    Protected Sub gvListaControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging

        Dim ListaControles As DsAlcanceControles
        Dim servicioAlcanceControles As ISistemaGestionRiesgosEtapaCinco

        servicioAlcanceControles = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), ISistemaGestionRiesgosEtapaCinco)
        ' The list is queried again because the data source is not kept across postbacks; the new
        ' page index is set before DataBind so the binding uses it.
        ListaControles = servicioAlcanceControles.ConsultarAlcanceControlesPorEstudio(idEstudio)
        gvListaControles.PageIndex = e.NewPageIndex
        gvListaControles.DataSource = ListaControles
        gvListaControles.DataBind()

        ' Every detail grid and the heading are hidden, so no details stay shown beside a
        ' different page of controls.
        gvListaAmenazas.Visible = False
        gvListaCategoriaRiesgo.Visible = False
        gvListaEscenarios.Visible = False
        gvListaObjetivos.Visible = False
        lblDatos.Visible = False

    End Sub

End Class
