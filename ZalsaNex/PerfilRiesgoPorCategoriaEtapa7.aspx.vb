Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.Reportes
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Reportes

Imports Telerik.ReportViewer.WebForms
Imports System.Drawing
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows a study's risk profile by category for its current monitoring, as a grid and two Telerik
''' chart viewers, and links to related pages. On the first request it reads IdEmpresa and IdEstudio
''' from the request, loads the study, then fills the grid and charts. The ids are kept in
''' lblIdEmpresa and lblIdEstudio, and the monitoring id in ViewState, and are restored at the end
''' of every Page_Load so later handlers and redirects can use them. obtenerNombreEmpresaAndEstudio
''' must run before LlenarPerfilRiesgoPorCategoria, since it sets idMonitoreoActual and
''' actualizarEstado, which the fill passes to the service.
''' </summary>
Public Class PerfilRiesgoPorCategoriaEtapa7
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idCategoriaRiesgo As Integer
    ''' <summary>
    ''' Taken from the study's first row on the first request and restored from ViewState on
    ''' postbacks; it stays 0 if no study was loaded.
    ''' </summary>
    Private idMonitoreoActual As Integer
    ''' <summary>
    ''' Not persisted: each request builds a new page, so on postbacks this starts as False and the
    ''' service always receives False.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CInt throws if a request value is not numeric; a missing value leaves the id at 0.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' Names, grid and charts are loaded only when IdEstudio is given; otherwise the labels
            ' just get 0.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))

                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarPerfilRiesgoPorCategoria(idEstudio)
            End If

            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If
        ' Runs on every request, before click and row-command handlers fire, so they see the ids.
        If (Not lblIdEmpresa.Text = "") Then idEmpresa = CInt(lblIdEmpresa.Text)
        If (Not lblIdEstudio.Text = "") Then idEstudio = CInt(lblIdEstudio.Text)
        If ViewState("idMonitoreoActual") IsNot Nothing Then idMonitoreoActual = CInt(ViewState("idMonitoreoActual"))
        habilitarControles()
    End Sub
    ''' <summary>
    ''' Called on every load; for profile 6 it adds the AmenazaRangoNivel control to the BasePage
    ''' list ControlesExcluidosReadOnly and returns that list.
    ''' </summary>
    Public Function habilitarControles()
        Dim ses As Sesion
        ses = Session(WebCambios.DATOS_SESION)
        ' A missing session entry leaves ses as Nothing, and reading IdPerfil then throws.
        If ses.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(AmenazaRangoNivel)
        End If
        Return ControlesExcluidosReadOnly
    End Function
    ''' <summary>
    ''' Reads only row 0 of TblEstudio, so a study with no row throws here.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sistGesRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno 'Interfaz
        sistGesRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = sistGesRiesgosEtapaUno.CargarEstudio(idEstudio)

        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        idMonitoreoActual = ds.TblEstudio(0).idMonitoreoActual
        ' Saved so postbacks can use the same monitoring id without reloading the study.
        ViewState("idMonitoreoActual") = idMonitoreoActual
        ''/////////////Linea de codigo que actualiza el estado del perfilPE////////////
        If Not ds.TblEstudio(0).terminado Then
            ' This is the only place the flag becomes True, and only for a study that is not
            ' finished.
            actualizarEstado = True
        End If

    End Sub

    Private Sub LlenarPerfilRiesgoPorCategoria(ByVal idEstudio As Integer)


        Dim sistGesRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim ses As Sesion = Session(WebCambios.DATOS_SESION)
        ' Net effect: profiles other than 6 keep the flag as set above, and profile 6 always sends
        ' False. Example: an unfinished study with profile 3 sends True; with profile 6 it sends
        ' False.
        If ses.IdPerfil <> 6 Then
            If actualizarEstado = True Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        Dim ds As DsRiesgoAmenazaEstudio = sistGesRiesgosEtapaSiete.ConsultarPerfilRiesgoMonitoreoPorCategoria(idEstudio, actualizarEstado, idMonitoreoActual)

        ''''''''''Grid para mostrar las Categorias de Riesgo'''''''''''''''''''''
        Me.gvPerfilRICategoria.DataSource = ds
        ' Binding raises RowDataBound, which fills the header texts and colours each data row.
        Me.gvPerfilRICategoria.DataBind()


        ' Both viewers get the same study and monitoring ids. Only this viewer is made visible
        ' here; the other keeps its current visibility, which the two link handlers switch.
        Dim report As ReporteGraficaPEyRRPorCategoria
        report = rvReporteGraficaPEyRRPorCategoria.Report

        report.IdEstudio = idEstudio
        report.IdMonitoreo = idMonitoreoActual

        Me.rvReporteGraficaPEyRRPorCategoria.Visible = True

        Dim report2 As ReporteGraficaPerfilRiesgoPorCategoria
        report2 = rvReporteGraficaPerfilRiesgoPorCategoria.Report

        report2.IdEstudio = idEstudio
        report2.IdMonitoreo = idMonitoreoActual


    End Sub


    ''' <summary>
    ''' For "VER", CommandArgument is passed as the last argument to CumplimientoXCategoriaArea, and
    ''' the result fills gvListaAmenazas. Any other command only rebinds the category grid.
    ''' </summary>
    Protected Sub gvPerfilRICategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRICategoria.RowCommand
        If e.CommandName = "VER" Then
            Dim daoECum As New DaoEvaluacionCumplimiento
            Dim ds As DsEstudioAmenaza

            Dim index As Integer = CInt(e.CommandArgument)
            ds = daoECum.CumplimientoXCategoriaArea(idEmpresa, idEstudio, idMonitoreoActual, index)
            Me.gvListaAmenazas.DataSource = ds
            Me.gvListaAmenazas.DataBind()
            Me.gvListaAmenazas.Visible = True

            Dim lblDescripcionCategoria As Label
            Dim btn As LinkButton = CType(e.CommandSource, LinkButton)
            Dim fila As GridViewRow = CType(btn.NamingContainer, GridViewRow)
            ' Rebinding replaces the grid's rows, so the row is looked up again by its index, and
            ' the label is changed on the new row that will render.
            LlenarPerfilRiesgoPorCategoria(idEstudio)
            fila = gvPerfilRICategoria.Rows(fila.RowIndex)
            lblDescripcionCategoria = CType(fila.FindControl("lblDescripcionCategoria"), Label)
            ' Prefixes the label's bound text with the localized "lblCategoria" resource and ": ",
            ' then shows the label.
            lblDescripcionCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ": " & lblDescripcionCategoria.Text
            lblDescripcionCategoria.Visible = True
        Else
            LlenarPerfilRiesgoPorCategoria(idEstudio)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Destination pages get the ids through the query string, because fields are not kept
        ' between requests.
        Response.Redirect("PerfilPERRMonitoreo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub AmenazaRangoNivel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AmenazaRangoNivel.Click
        Response.Redirect("VerAmenazasPorRangoYNivel.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' This report page also gets the current monitoring id.
        Response.Redirect("../Reportes/Etapa7/ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo.aspx?IdEmpresa=" & idEmpresa & _
                                                                                      "&IdEstudio=" & idEstudio & _
                                                                                      "&IdMonitoreo=" & idMonitoreoActual)
    End Sub


    ''' <summary>
    ''' Rebinds the grid and charts, then shows only the PEyRR chart. lnkPerfilRiesgo_Click does the
    ''' opposite.
    ''' </summary>
    Protected Sub lnkPERR_Click(sender As Object, e As EventArgs) Handles lnkPERR.Click
        LlenarPerfilRiesgoPorCategoria(idEstudio)
        Me.rvReporteGraficaPerfilRiesgoPorCategoria.Visible = False
        Me.rvReporteGraficaPEyRRPorCategoria.Visible = True
    End Sub

    Protected Sub lnkPerfilRiesgo_Click(sender As Object, e As EventArgs) Handles lnkPerfilRiesgo.Click
        LlenarPerfilRiesgoPorCategoria(idEstudio)
        Me.rvReporteGraficaPerfilRiesgoPorCategoria.Visible = True
        Me.rvReporteGraficaPEyRRPorCategoria.Visible = False
    End Sub

    ''' <summary>
    ''' Column positions are fixed: cells 8 and 10 are coloured and cells 3 to 6 hold header texts,
    ''' so changing the grid's columns means changing these indexes.
    ''' </summary>
    Protected Sub gvPerfilRICategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvPerfilRICategoria.RowDataBound
        Select Case e.Row.RowType
            Case DataControlRowType.DataRow
                ' Exact, case-sensitive match on the lblColor text. Any other value leaves cells 8
                ' and 10 with their default colours.
                Dim color As String = CType(e.Row.FindControl("lblColor"), Label).Text

                If color = "rojo" Then
                    e.Row.Cells(8).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(8).ForeColor = System.Drawing.Color.White
                    e.Row.Cells(10).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(10).ForeColor = System.Drawing.Color.White
                ElseIf color = "naranja" Then
                    e.Row.Cells(8).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(8).ForeColor = System.Drawing.Color.Black
                    e.Row.Cells(10).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(10).ForeColor = System.Drawing.Color.Black
                ElseIf color = "amarillo" Then
                    e.Row.Cells(8).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(8).ForeColor = System.Drawing.Color.Black
                    e.Row.Cells(10).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(10).ForeColor = System.Drawing.Color.Black
                ElseIf color = "verde" Then
                    e.Row.Cells(8).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(8).ForeColor = System.Drawing.Color.Black
                    e.Row.Cells(10).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(10).ForeColor = System.Drawing.Color.Black
                End If

            Case DataControlRowType.Header
                ''''''''Encabezados Dinamicos'''''
                Dim ient As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

                ' The first four rows of TblRiesgoInherente for the company fill header cells 3 to
                ' 6 in order. Fewer than four rows throws.
                Dim dsRiesgoInherente As DsRiesgoInherente = ient.ConsultarRiesgoInherente(idEmpresa)
                e.Row.Cells(3).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion")
                e.Row.Cells(4).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion")
                e.Row.Cells(5).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion")
                e.Row.Cells(6).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion")
                ''''''''Encabezados Dinamicos'''''
        End Select
    End Sub


End Class
