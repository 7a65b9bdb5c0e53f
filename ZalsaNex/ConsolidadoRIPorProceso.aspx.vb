' Code-behind for a page that shows the consolidated inherent risk of a company's processes,
' either for all of them or for one process type, in a grid and two report viewers. On the first
' request Page_Load reads the company and process type from the query string, loads their names
' and queries the data. It copies both ids into labels so that later postbacks can rebuild the
' fields. The event handlers depend on those rebuilt fields to re-query, switch the visible chart,
' or redirect with the same ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports System.Web
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ConsolidadoRIPorProceso
    Inherits BasePage

    ''' <summary>
    ''' Fields are reset on every request, so Page_Load restores them from lblIdEmpresa and
    ''' lblIdTipoProceso before any event handler reads them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    ''' <summary>
    ''' 1 means the general view of all processes and 2 means the view filtered by idTipoProceso; it
    ''' selects the service query and the shape of each redirect URL.
    ''' </summary>
    Dim vistaRiesgo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdTipoProceso")) Then
                idTipoProceso = CInt(Request.Item("IdTipoProceso"))
                ' vistaRiesgo must be set here, before the query at the end of this block, because
                ' ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso reads it.
                vistaRiesgo = 2

                CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If

            ' Without IdEmpresa, idEmpresa stays 0 and no data is loaded or bound.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)
            End If

            ' These labels carry the ids across postbacks; an absent IdTipoProceso is stored as
            ' "0".
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdTipoProceso.Text = CStr(idTipoProceso)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)
            ' "0" marks the general view: a first request without IdTipoProceso stores 0, so the
            ' postback sets vistaRiesgo back to 1 and shows the general breadcrumb labels.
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


    ''' <summary>
    ''' For profile 6 it adds btnPerfilRiesgo to the BasePage collection ControlesExcluidosReadOnly,
    ''' and it returns that collection in all cases.
    ''' </summary>
    Public Function habilitarControles() As Object

        Dim infoSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If infoSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnPerfilRiesgo)

        End If


        Return ControlesExcluidosReadOnly

    End Function

#Region "Funciones Privadas"

    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim servConfiguracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsTipoMacroproceso As DsTipoMacroproceso = servConfiguracion.CargarTipoMacroproceso(idTipoProceso)
        ' The label text is the localized "lblTipoProceso" resource, then ": ", then the name from
        ' the first row, so the dataset must contain at least one row.
        lblNombreTipoProceso.Text = CStr(GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO)
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servConfiguracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servConfiguracion.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' idTipoProceso is read from the field, not passed as an argument, so it must be set before
    ''' the call.
    ''' </summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(ByVal idEmpresa As Integer)
        'SE HACE EL LLAMADO AL SERVICIO PARA REALIZAR LA SELECCION Y BINDEO INICIAL
        Dim servConsolidadoRiesgoInherente As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)
        Dim dsConsolidadoRI As DsEstudio
        If vistaRiesgo = 1 Then
            dsConsolidadoRI = servConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)
        Else
            dsConsolidadoRI = servConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(idTipoProceso, idEmpresa)
        End If

        ' The grid binds to the whole DsEstudio dataset without naming a table or member.
        gvRIProceso.DataSource = dsConsolidadoRI
        gvRIProceso.DataBind()

        Dim rptConsolidadoRIGeneralPorProceso As ReporteGraficaConsolidadoGeneralRIPorProcesos = CType(CObj(rvReporteGraficaConsolidadoGeneralRIPorProcesos.Report), ReporteGraficaConsolidadoGeneralRIPorProcesos)
        ' Both report objects get the same ids; in the general view IdTipoProceso is 0.
        rptConsolidadoRIGeneralPorProceso.IdEmpresa = idEmpresa
        rptConsolidadoRIGeneralPorProceso.IdTipoProceso = idTipoProceso

        Dim rptRITotalAmenazasPorProceso As ReporteGraficaGeneralRITotalAmenazasPorProcesos = CType(CObj(rvReporteGraficaGeneralRITotalAmenazasPorProcesos.Report), ReporteGraficaGeneralRITotalAmenazasPorProcesos)
        rptRITotalAmenazasPorProceso.IdEmpresa = idEmpresa
        rptRITotalAmenazasPorProceso.IdTipoProceso = idTipoProceso
    End Sub

#End Region

#Region "Eventos"

    Protected Sub gvRIProceso_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvRIProceso.RowCommand
        Try
            If e.CommandName = "VER" Then
                ' The command argument is forwarded as IdEstudio, so the grid must put a study id
                ' there and not a row index.
                Dim indiceSeleccionado As Integer = CInt(e.CommandArgument)
                If vistaRiesgo = 1 Then
                    ' The general view omits IdTipoProceso, and the target page uses that absence
                    ' to tell the general view from the filtered one.
                    Response.Redirect("ConsolidadoRIPorProcesoYCategoria.aspx?IdEstudio=" & CStr(indiceSeleccionado))
                Else
                    Response.Redirect("ConsolidadoRIPorProcesoYCategoria.aspx?IdEstudio=" & CStr(indiceSeleccionado) & "&IdTipoProceso=" & CStr(idTipoProceso))
                End If

            End If
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        If vistaRiesgo = 1 Then
            ' Only the general view sends vistaRiesgo; the filtered view sends IdTipoProceso in
            ' its place.
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & CStr(idEmpresa) & "&vistaRiesgo=" & CStr(vistaRiesgo) & "&claseRiesgo=" & CStr(1))

        Else
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdTipoProceso=" & CStr(idTipoProceso) & "&claseRiesgo=" & CStr(1))
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' Both ids are always sent, so in the general view IdTipoProceso=0 is passed.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteProcesos.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdTipoProceso=" & CStr(idTipoProceso))
    End Sub

    Protected Sub lnkRI_Click(sender As Object, e As EventArgs) Handles lnkRI.Click
        ' The data is queried again because the grid is rebound on each of these postbacks. Only
        ' one of the two report viewers is left visible.
        ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)
        rvReporteGraficaConsolidadoGeneralRIPorProcesos.Visible = True
        rvReporteGraficaGeneralRITotalAmenazasPorProcesos.Visible = False
    End Sub

    Protected Sub lnkTotalAmenazas_Click(sender As Object, e As EventArgs) Handles lnkTotalAmenazas.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)
        rvReporteGraficaConsolidadoGeneralRIPorProcesos.Visible = False
        rvReporteGraficaGeneralRITotalAmenazasPorProcesos.Visible = True
    End Sub

    Protected Sub btnPerfilRiesgo_Click(sender As Object, e As EventArgs) Handles btnPerfilRiesgo.Click
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorProceso.aspx?IdEmpresa=" & CStr(idEmpresa) & "&vistaRiesgo=" & CStr(vistaRiesgo) & "&claseRiesgo=" & CStr(1))
        Else
            ' Unlike btnVolver, both branches send vistaRiesgo, and the filtered view also sends
            ' IdTipoProceso.
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorProceso.aspx?IdEmpresa=" & CStr(idEmpresa) & "&vistaRiesgo=" & CStr(vistaRiesgo) & "&IdTipoProceso=" & CStr(idTipoProceso))
        End If

    End Sub

#End Region

End Class
