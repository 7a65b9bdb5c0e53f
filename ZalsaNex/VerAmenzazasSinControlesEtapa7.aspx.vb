' Shows, for one study, the threats returned by the stage-seven service for the study's general
' improvement plan, colours their risk columns, and lists a threat's treatment actions on request.
' On first load Page_Load reads the company and study ids from the query string, loads the study
' header, resolves the plan id, then queries the threats. The ids are copied into labels so they
' survive postbacks, because the private fields start empty on every request.
' obtenerNombreEmpresaAndEstudio must run before ConsultarAmenazasSinControles, since it sets the
' flag that the query passes to the service. The buttons redirect elsewhere, carrying the ids.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.Security
Imports System.Drawing

Public Class VerAmenzazasSinControlesEtapa7
    Inherits BasePage

    Private idEmpresa As Int32
    Private idEstudio As Int32
    ''' <summary>
    ''' Plan type passed to the plan lookup on first load; the page never changes it.
    ''' </summary>
    Private tipoPlan As Int32 = 4
    Private idPlanMejoramientoGeneral As Integer
    ''' <summary>
    ''' Sent as the third argument of the threat query; it ends up True only when the study is not
    ''' finished and the user's profile is not 6. It is set only during the first load.
    ''' </summary>
    Private actualizarEstado As Boolean

    'indica que la transaccion actualizo el estado a En Proceso
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request so errors from an earlier postback do not stay on screen.
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            ' Without IdEmpresa the field stays 0; a non-numeric value makes CType throw.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CType(Request.Item("IdEmpresa"), Int32)
            End If
            ' All study-dependent loading happens only when IdEstudio is present; otherwise the
            ' grids stay unbound and the plan label is never filled.
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = CType(Request.Item("IdEstudio"), Int32)
                obtenerNombreEmpresaAndEstudio(idEstudio)
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, tipoPlan)
                ' The lookup returns the id as text, so it is converted back to a number for the
                ' threat query.
                idPlanMejoramientoGeneral = CType(lblIdPlanMejoramientoGeneral.Text, Integer)
                ConsultarAmenazasSinControles(idEstudio, idPlanMejoramientoGeneral)

            End If
            ' Labels keep their text across postbacks, so they carry the ids; a missing parameter
            ' stores "0".
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio

        End If
        ' Runs on every request, including postbacks, so the button handlers get the ids back from
        ' the labels.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CType(lblIdEmpresa.Text, Int32)
        End If

        If (lblIdEstudio.Text <> "") Then
            idEstudio = CType(lblIdEstudio.Text, Int32)
        End If
        
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Int32)
        Dim datosEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        datosEstudio = servicio.CargarEstudio(idEstudio)
        ' Reads only the first row; an empty result table would throw here.
        lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = datosEstudio.TblEstudio(0).nombreEmpresa

        ' An unfinished study marks the status for update; a finished one leaves the flag False.
        If Not datosEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

    'Metodo que carga el identificador del Plan de Mejoramiento General.    
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)
        ' No return type is declared, so the result comes back as Object holding the label text.
        Dim servicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsPlanMejoramiento As DsPlanMejoramientoGeneral
        dsPlanMejoramiento = servicio.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        ' Takes the first row's id and also writes it to the label; an empty table would throw.
        lblIdPlanMejoramientoGeneral.Text = dsPlanMejoramiento.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
        Return lblIdPlanMejoramientoGeneral.Text
    End Function

    'Consulta las amenazas que no tienen controles
    Protected Sub ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim datosEstudioAmenaza As DsEstudioAmenaza
        'se consulta el tipo de perfil del usuario
        Dim sesionUsuario As Sesion = Session(WebCambios.DATOS_SESION)

        'si el perfil = 6, no se actualiza el valor sin la informacion
        If sesionUsuario.IdPerfil = 6 Then
            actualizarEstado = False
        Else
            'si la variable es true
            If actualizarEstado Then
                'se actualiza
                actualizarEstado = True
            Else
                'sino, no se actualiza
                actualizarEstado = False
            End If
        End If

        'se ejecuta la transaccion
        datosEstudioAmenaza = servicio.ConsultarAmenazasSinControles(idEstudio, idPlanMejoramientoGeneral, actualizarEstado)


        ' With no rows a message replaces the grid, so an empty grid is never shown.
        If datosEstudioAmenaza.TblEstudioAmenaza.Count = 0 Then
            lblNoAmenazas.Visible = True
            gvListaAmenazas.Visible = False
        Else
            gvListaAmenazas.DataSource = datosEstudioAmenaza
            gvListaAmenazas.DataBind()

            gvListaAmenazas.Visible = True
            lblNoAmenazas.Visible = False
        End If
    End Sub

    'Al dar click en el boton ver acciones, en el grid de amenazas se despliegan las acciones de tratamiento 
    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim servicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            ' The command argument holds the plan-threat id that the actions query uses.
            If e.CommandName = "VERACCIONES" Then
                Dim idPlanMejoramientoAmenaza As Integer = CInt(e.CommandArgument)
                Dim dspm As DsAccionTratamiento = servicio.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                gvListaAcciones.DataSource = dspm
                gvListaAcciones.DataBind()
                gvListaAcciones.Visible = True
                ' The clicked LinkButton's naming container is its grid row, whose labels give the
                ' threat's id and description. The heading reads as the resource text, then ":
                ' id-description".
                Dim link As LinkButton = CType(e.CommandSource, LinkButton)
                Dim fila As GridViewRow = CType(link.NamingContainer, GridViewRow)
                Dim lblIdAmenaza As Label = CType(fila.FindControl("lblIdAmenaza"), Label)
                Dim lblDescripcionAmenaza As Label = CType(fila.FindControl("lblDescripcionAmenaza"), Label)
                lblDatosAmenaza.Text = CType(GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & lblIdAmenaza.Text & "-" & lblDescripcionAmenaza.Text, String)
                lblDatosAmenaza.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            'Si hubo excepciones por parte de la logica de negocio
            ucErroresLN.Visible = True
            ' Only business-logic exceptions are shown in the error control; any other exception,
            ' such as a failed CInt, propagates.
            Call ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    'Colorea de acuerdo al valor de la Clasificacion de Riesgo Inherente, Riesgo Residual, Prioridad de Tratamiento
    Protected Sub gvListaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        ' Header and footer rows are skipped, since only data rows hold the colour labels.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColorRI As Label = CType(e.Row.FindControl("lblColorRI"), Label)
            Dim lblColorRR As Label = CType(e.Row.FindControl("lblColorRR"), Label)
            Dim lblColorPE As Label = CType(e.Row.FindControl("lblColorPE"), Label)

            ' Each hidden colour label drives one cell: RI colours cell 4, PE cell 5, RR cell 6.
            ' Text matching no case leaves the default colours. Only green in cell 4 gets white
            ' text; every other case uses black.
            Select Case lblColorRI.Text
                Case "rojo"
                    e.Row.Cells(4).BackColor = Color.Red
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "amarillo"
                    e.Row.Cells(4).BackColor = Color.Yellow
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(4).BackColor = Color.Orange
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(4).BackColor = Color.Green
                    e.Row.Cells(4).ForeColor = Color.White
            End Select

            Select Case lblColorPE.Text
                Case "rojo"
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "amarillo"
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(5).BackColor = Color.Green
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select

            Select Case lblColorRR.Text
                Case "rojo"
                    e.Row.Cells(6).BackColor = Color.Red
                    e.Row.Cells(6).ForeColor = Color.Black
                Case "amarillo"
                    e.Row.Cells(6).BackColor = Color.Yellow
                    e.Row.Cells(6).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(6).BackColor = Color.Orange
                    e.Row.Cells(6).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(6).BackColor = Color.Green
                    e.Row.Cells(6).ForeColor = Color.Black
            End Select
        End If
    End Sub

    'Redirige a la pagina de Perr Monitoreo
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the labels restored in Page_Load, so they reach this page after a
        ' postback.
        Response.Redirect("PerfilPERRMonitoreo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click

        ' The field is empty on this postback because Page_Load does not restore it, so it is read
        ' back from the label filled on first load.
        idPlanMejoramientoGeneral = CType(lblIdPlanMejoramientoGeneral.Text, Integer)
        Response.Redirect("../Reportes/Etapa7/ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdplanMejoramientoGeneral=" & idPlanMejoramientoGeneral)

    End Sub

End Class
