Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Comunes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports Telerik.ReportViewer.WebForms
Imports System.Web.UI.WebControls
Imports System.Web.UI

Public Class ConsolidadoRIPorArea
    Inherits BasePage

#Region "Atributos de Clase"

    'Identificador de la Empresa
    Private idEmpresa As Integer

    'Identificador del Tipo de Proceso
    Private idTipoProceso As Integer

    'Almacena la información sobre la vista en la que esta el riesgo
    Private vistaRiesgo As Integer

#End Region

#Region "Métodos de Eventos de la Pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If IsNothing(Request.Item("IdTipoProceso")) = False Then
                idTipoProceso = Request.Item("IdTipoProceso")
                vistaRiesgo = 2
                CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If
            If IsNothing(Request.Item("IdEmpresa")) = False Then
                idEmpresa = Request.Item("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)
            End If
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")

        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = lblIdTipoProceso.Text
            If lblIdTipoProceso.Text <> "0" Then
                vistaRiesgo = 2
                lblPasoTipoProceso.Visible = True
                lblRutaTipoProceso.Visible = True
            Else
                vistaRiesgo = 1
                lblPasoGeneral.Visible = True
                lblRutaGeneral.Visible = True
            End If
        Else
            vistaRiesgo = 1
            lblPasoGeneral.Visible = True
            lblRutaGeneral.Visible = True
        End If

        habilitarControles()

    End Sub

    '''<summary>
    ''' Metodo para habilitar controles
    '''<summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnPerfilRiesgo)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    '''<summary>
    ''' Metodo para cargar los datos obtenidos de la fuente de datos del nombre del tipo de proceso
    '''<summary> 
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsTipoMacroproceso = proxy.CargarTipoMacroproceso(idTipoProceso)
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & ds.TblTipoMacroproceso.Item(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    '''<summary>
    ''' Metodo para cargar los datos obtenidos de la fuente de datos del nombre de la Empresa
    '''<summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = proxy.CargarEmpresa(idEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    '''<summary>
    ''' Metodo para cargar los datos obtenidos de la fuente de datos sobre el consolidado general
    ''' de Riesgo Inherente de una organización por áreas
    '''<summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(ByVal idEmpresa As Integer)
        Dim proxy As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim ds As DsAreaOrganizacional

        If vistaRiesgo = 1 Then
            ds = proxy.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)
        Else
            ds = proxy.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(idTipoProceso, idEmpresa)
        End If
        gvRIArea.DataSource = ds
        gvRIArea.DataBind()

        Dim reporte As ReporteGraficaConsolidadoGeneralRIPorAreas = rvReporteGraficaConsolidadoGeneralRIPorAreas.Report
        reporte.IdEmpresa = idEmpresa
        reporte.IdTipoProceso = idTipoProceso
        Dim reporteAmenazas As ReporteGraficaConsolidadoGeneralRITotalAmenazasPorAreas = rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorAreas.Report
        reporteAmenazas.IdEmpresa = idEmpresa
        reporteAmenazas.IdTipoProceso = idTipoProceso
    End Sub

#End Region

#Region "Métodos de Eventos de Controles"

    '''<summary>
    ''' Evento que se ejecuta cuando se selecciona una fila del gridview y valida que la accion a ejecutar
    ''' sea la de ver.
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary> 
    Protected Sub gvRIArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRIArea.RowCommand
        Dim id As Integer
        Try
            If e.CommandName = "VER" Then
                id = CInt(e.CommandArgument)
                If vistaRiesgo = 1 Then
                    Response.Redirect("ConsolidadoRIPorAreaYCategoria.aspx?IdArea=" & id & "&claseRiesgo=" & 1)
                Else
                    Response.Redirect("ConsolidadoRIPorAreaYCategoria.aspx?IdArea=" & id & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    '''<summary>
    '''Evento que se ejecuta al regresar a la pagina del SeleccionDeElementoRiesgo
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If vistaRiesgo = 1 Then
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    '''<summary>
    ''' Evento que se ejecuta para generar reporte
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary> 
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteAreas.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
    End Sub

    '''<summary>
    ''' Evento que se ejecuta para mostrar la grafica de riesgo inherente por areas
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary> 
    Protected Sub lnkRI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRI.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)
        rvReporteGraficaConsolidadoGeneralRIPorAreas.Visible = True
        rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorAreas.Visible = False
    End Sub

    '''<summary>
    ''' Evento que se ejecuta para mostrar la grafica del total de amenazas por areas
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary> 
    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkTotalAmenazas.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)
        rvReporteGraficaConsolidadoGeneralRIPorAreas.Visible = False
        rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorAreas.Visible = True
    End Sub

    '''<summary>
    ''' Evento que se ejecuta para ir a la pagina del perfil de riesgo inherente por areas
    '''<param name="sender"> Origen del evento</param>
    '''<param name="e"> Argumentos del evento</param>
    '''<summary> 
    Protected Sub btnPerfilRiesgo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPerfilRiesgo.Click
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorArea.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorArea.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&IdTipoProceso=" & idTipoProceso)
        End If
    End Sub

#End Region

End Class
