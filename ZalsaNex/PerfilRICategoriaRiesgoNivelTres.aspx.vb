' Shows the third level of an inherent-risk profile for one risk category. On first load it finds
' the study and category from the IdRiesgoAmenazaEstudio query value, fills the header labels,
' binds a grid of threats spread over loss ranges and gives the same ids to an embedded report
' viewer. The private fields reset on every request, so the ids are kept in labels and read back
' in Page_Load. Call order matters: ConsultarDatosCategoriaAndEstudio fills the labels that the
' later steps read. The grid and the buttons redirect to level four, level two or a separate
' report page.
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class PerfilRICategoriaRiesgoNivelTres
    Inherits BasePage
    ''' <summary>
    ''' These fields hold values only after Page_Load copies them from the labels, or from the query
    ''' string on first load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idCategoriaRiesgo As Integer
    Private idNivel As Integer
    Private idRiesgoAmenazaEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Without IdRiesgoAmenazaEstudio no data is loaded and every label stays empty, so the
            ' restore blocks below do nothing.
            If Not IsNothing(Request("IdRiesgoAmenazaEstudio")) Then
                idRiesgoAmenazaEstudio = CInt(Request("IdRiesgoAmenazaEstudio"))
                idNivel = CInt(Request("IdNivel"))
                idEstudio = CInt(ConsultarDatosCategoriaAndEstudio(idRiesgoAmenazaEstudio))
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ' Reads the label that ConsultarDatosCategoriaAndEstudio has just set, not a query
                ' value.
                idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
                LlenarDatosCategoria(idEstudio, idCategoriaRiesgo)
                LlenarAmenazasPorRangosdePerdida(idEstudio, idCategoriaRiesgo, idNivel)
            End If
        End If
        ' This runs on every request, including the first. lblIdNivel is written last in the
        ' first-load sequence, so a non-empty value means the study, category and company labels
        ' were filled before it.
        If Not lblIdNivel.Text = "" Then
            idNivel = CInt(lblIdNivel.Text)
            idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
            idEstudio = CInt(lblIdEstudio.Text)
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdRiesgoAmenazaEstudio.Text = "" Then
            idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)
        End If
    End Sub

#Region "Obtener nombre de empresa y estudio"

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim capaLogica As ISistemaGestionRiesgosEtapaUno
        capaLogica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim estudioDataSet As DsEstudio = capaLogica.CargarEstudio(idEstudio)
        ' Only the first row is used, so a study id with no rows throws here.
        lblNombreEstudio.Text = estudioDataSet.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = estudioDataSet.TblEstudio(0).nombreEmpresa
    End Sub

#End Region

#Region "Consultar id de estudio y categoria de riesgo"

    ''' <summary>
    ''' No return type is declared, so this returns the study id as label text typed as Object, and
    ''' the caller converts it with CInt. As a side effect it also writes both id labels that
    ''' Page_Load depends on.
    ''' </summary>
    Public Function ConsultarDatosCategoriaAndEstudio(ByVal idRiesgoAmenazaEstudio As Integer)
        Dim capaLogica As ISistemaGestionRiesgosEtapaDos
        capaLogica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim RiesgoAmenazaEstudioDataSet As DsRiesgoAmenazaEstudio = capaLogica.CargarIdentificadoresDeEstudioAndCategoriaRiesgo(idRiesgoAmenazaEstudio)
        lblIdEstudio.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).idEstudio
        lblIdCategoriaRiesgo.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo

        Return lblIdEstudio.Text
    End Function

#End Region

#Region "Llenar datos de la categoria"

    ''' <summary>
    ''' The parameters have no type, so they are passed as Object to the service call.
    ''' </summary>
    Private Sub LlenarDatosCategoria(ByVal idEstudio, ByVal idCategoriaRiesgo)
        Dim capaLogica As ISistemaGestionRiesgosEtapaDos
        capaLogica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim RiesgoAmenazaEstudioDataSet As DsRiesgoAmenazaEstudio = capaLogica.ConsultarDatosCategoriaRiesgo(idEstudio, idCategoriaRiesgo)
        lblIdEmpresa.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).idEmpresa
        lblAmenazas.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).TotalAmenazas
        lblCategoria.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).descripcionCategoria
        lblRiesgoInherente.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).RInherente
        lblSignificadoRiesgo.Text = RiesgoAmenazaEstudioDataSet.TblRiesgoAmenazaEstudio(0).significadoRiesgo
    End Sub

#End Region

#Region "Amenazas por rango de perdida"

    Private Sub LlenarAmenazasPorRangosdePerdida(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer)
        Dim capaLogica As ISistemaGestionRiesgosEtapaDos
        capaLogica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim RangoPerdidaEstudioDataSet As DsRangoPerdidaEstudio = capaLogica.ConsultarDistribucionAmenazasEnRangosDePerdida(idEstudio, idCategoriaRiesgo, idNivel)
        gvRangoPerdida.DataSource = RangoPerdidaEstudioDataSet
        gvRangoPerdida.DataBind()

        gvRangoPerdida.Visible = True

        ' The embedded report gets the same study, category and level as the grid, so the chart
        ' and the table show the same data.
        Dim rptMulta As ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel3 = rvReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel3.Report
        rptMulta.IdEstudio = idEstudio
        rptMulta.IdCategoriaRiesgo = idCategoriaRiesgo
        rptMulta.IdNivel = idNivel

        ' Writing the level here marks first-load setup as complete for the check in Page_Load.
        lblIdNivel.Text = idNivel
    End Sub

    Protected Sub gvRangoPerdida_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRangoPerdida.RowCommand
        idEstudio = CInt(lblIdEstudio.Text)
        ' Level and record id come from the query string, which is still on the URL after
        ' postback. The row's command argument is passed through unchanged as IdRango.
        idRiesgoAmenazaEstudio = CInt(Request("IdRiesgoAmenazaEstudio"))
        idNivel = CInt(Request("IdNivel"))
        If e.CommandName = "VER" Then
            Dim index As Integer = CInt(e.CommandArgument)
            Response.Redirect("PerfilRICategoriaRiesgoNivelCuatro.aspx?IdNivel=" & idNivel & "&IdEstudio=" & idEstudio & "&IdRango=" & index & "&IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio)
        End If
    End Sub

#End Region

#Region "Botón de regresar"

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idEstudio = CInt(lblIdEstudio.Text)
        idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
        Response.Redirect("PerfilRICategoriaRiesgoNivelDos.aspx?IdEstudio=" & idEstudio & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
    End Sub

#End Region

#Region "Botón Reporte"

    ''' <summary>
    ''' The ids come from the fields that Page_Load restored from the labels, because Page_Load runs
    ''' before this click handler.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorCategoriaRiesgoNivel3.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdCategoriaRiesgo=" & idCategoriaRiesgo & "&IdNivel=" & idNivel)
    End Sub

#End Region

End Class
