' Shows a company's consolidated inherent-risk figures grouped by category, as a grid plus two
' chart reports, either for the whole company or for one process type. On the first request
' Page_Load reads IdEmpresa and IdTipoProceso from the query string, loads the display names and
' runs the query. It then copies both ids into labels so that later postbacks can rebuild the
' fields from them. The vistaRiesgo field decides which service query runs and which query strings
' the navigation handlers build.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class ConsolidadoRIPorCategoria
    Inherits BasePage

#Region "Propiedades"
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    ''' <summary>
    ''' 1 selects the company-wide view and 2 the process-type view; every branch in this class
    ''' tests for 1 and treats any other value as the process-type case.
    ''' </summary>
    Private vistaRiesgo As Integer
#End Region

#Region "Page Events"
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Query-string values are read only on the first request; the fields start fresh on each
        ' request, so the label texts set below carry the ids across postbacks.
        If Not IsPostBack Then
            ' Presence of IdTipoProceso alone selects view 2 here, and the query below runs with
            ' this choice.
            If Not IsNothing(Request("IdTipoProceso")) Then
                Me.idTipoProceso = CInt(Request("IdTipoProceso"))
                Me.vistaRiesgo = 2
                CargarNombreTipoProceso(Me.idTipoProceso)
            Else
                Me.vistaRiesgo = 1
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(Me.idEmpresa)
                ' Runs only when IdEmpresa is given, and after vistaRiesgo is set, because the
                ' query choice depends on it.
                ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(Me.idEmpresa)
            End If
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")
        End If
        ' Runs on every request, so on postbacks the fields are restored before any click handler
        ' reads them, since Load fires before control events.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)
            ' "0" counts as no process type: a label of "0" gives view 1 and the general
            ' breadcrumb labels, while "7" gives view 2 and the process-type ones.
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
#End Region
#Region "Habilitar Controles"

    ''' <summary>
    ''' Adds btnPerfilRiesgo to the inherited ControlesExcluidosReadOnly list when the session
    ''' profile is AuditorJunior, then returns that list.
    ''' </summary>
    Public Function habilitarControles() As Object
        Dim Sesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)

        If Sesion.IdPerfil = ZalsaNex.PerfilUsuario.AuditorJunior Then

            ControlesExcluidosReadOnly.Add(Me.btnPerfilRiesgo)
        End If
        Return ControlesExcluidosReadOnly

    End Function
#End Region

#Region "Métodos"
    Private Sub CargarNombreTipoProceso(idTipoProceso As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsTipoProceso = configuracionEmpresa.CargarTipoMacroproceso(idTipoProceso)
        ' Takes the first row of the returned table and prefixes its name with the localized
        ' lblTipoProceso text from the Idioma resources.
        Me.lblNombreTipoProceso.Text = Me.GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & dsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
        Me.lblNombreTipoProceso.Visible = True
    End Sub

#Region "Empresa"
    Private Sub CargarNombreEmpresa(IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub


#End Region
#End Region

#Region "Métodos de consultas"

    ''' <summary>
    ''' The company id comes from the parameter, but the process type is always read from the field.
    ''' </summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa As Integer)
        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsConsolidadoRiesgoInherente As DsCategoriaRiesgo
        ' View 1 queries the company-wide consolidation; any other value queries by process type
        ' and company.
        If vistaRiesgo = 1 Then
            dsConsolidadoRiesgoInherente = consolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa)
        Else
            dsConsolidadoRiesgoInherente = consolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(Me.idTipoProceso, idEmpresa)
        End If
            Me.gvRICategoria.DataSource = dsConsolidadoRiesgoInherente
            Me.gvRICategoria.DataBind()
            ' Sets the same ids on the reports held by both viewers, so the charts cover the same
            ' scope as the grid.
            Dim report = DirectCast(Me.rvReporteGraficaConsolidadoGeneralRIPorCategorias.Report, ReporteGraficaConsolidadoGeneralRIPorCategorias)
            report.IdEmpresa = idEmpresa
            report.IdTipoProceso = idTipoProceso
            Dim rep2 = DirectCast(Me.rvReporteGraficaGeneralRITotalAmenazasCategorias.Report, ReporteGraficaGeneralRITotalAmenazasPorCategorias)
            rep2.IdEmpresa = idEmpresa
            rep2.IdTipoProceso = idTipoProceso
    End Sub
#End Region


#Region "Eventos Grilla"

    Protected Sub gvRICategoria_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRICategoria.RowCommand
        Try
            If e.CommandName = "VER" Then
                ' The command argument is forwarded as IdCategoria; view 2 also forwards the
                ' process type so the next page keeps the same scope.
                Dim index As Integer = CInt(e.CommandArgument)
                If vistaRiesgo = 1 Then
                    Response.Redirect("ConsolidadoRIPorCategoriaYProceso.aspx?IdCategoria=" & index & "&claseRiesgo=" & 1)
                Else
                    Response.Redirect("ConsolidadoRIPorCategoriaYProceso.aspx?IdCategoria=" & index & "&IdTipoProceso=" & Me.idTipoProceso.ToString())
                End If
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
        End Try
    End Sub

#End Region
#Region "Eventos Botones"
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the selection page with the same company, adding vistaRiesgo in view 1 or
        ' IdTipoProceso otherwise.
        If vistaRiesgo = 1 Then
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & Me.idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & Me.idEmpresa & "&IdTipoProceso=" & Me.idTipoProceso.ToString() & "&claseRiesgo=" & 1)
        End If
    End Sub
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' Passes both ids whatever the view; with no process type, idTipoProceso is 0.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteCategorias.aspx?IdEmpresa=" & Me.idEmpresa & "&IdTipoProceso=" & Me.idTipoProceso.ToString())
    End Sub
#End Region
#Region "LinkButton"

    ''' <summary>
    ''' Re-runs the query because grid data is only bound on the first load and here, then shows
    ''' only the category chart.
    ''' </summary>
    Protected Sub lnkRI_Click(sender As Object, e As EventArgs) Handles lnkRI.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(Me.idEmpresa)
        Me.rvReporteGraficaConsolidadoGeneralRIPorCategorias.Visible = True
        Me.rvReporteGraficaGeneralRITotalAmenazasCategorias.Visible = False
    End Sub

    ''' <summary>
    ''' Same rebinding as lnkRI_Click, but only the TotalAmenazas chart is shown.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(sender As Object, e As EventArgs) Handles lnkTotalAmenazas.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(Me.idEmpresa)
        Me.rvReporteGraficaConsolidadoGeneralRIPorCategorias.Visible = False
        Me.rvReporteGraficaGeneralRITotalAmenazasCategorias.Visible = True
    End Sub

    Protected Sub btnPerfilRiesgo_Click(sender As Object, e As EventArgs) Handles btnPerfilRiesgo.Click
        ' Both branches pass vistaRiesgo; only view 2 adds the process type.
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorCategoria.aspx?IdEmpresa=" & Me.idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorCategoria.aspx?IdEmpresa=" & Me.idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&IdTipoProceso=" & Me.idTipoProceso.ToString())
        End If
    End Sub

#End Region
End Class
