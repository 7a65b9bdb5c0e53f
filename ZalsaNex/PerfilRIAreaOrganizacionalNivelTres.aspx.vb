' Shows the inherent-risk profile of one organizational area at a given level, with a grid of
' threats by loss range and a chart report. On the first request it takes IdEstudioAmenazaArea and
' IdNivel from the query string and resolves the study and area ids through a service. It then
' fills the name labels, the area summary, the grid and the report parameters. The ids are kept in
' labels, and Page_Load copies them back into fields on every request so the event handlers can
' use them. The grid's VER command and the two buttons redirect to neighbouring pages, passing the
' ids in the query string.
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Data.SqlTypes
Imports Com.Alvozo.Comunes.Utilidades.LogicaNegocioComunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes


Public Class PerfilRIAreaOrganizacionalNivelTres
    Inherits BasePage

#Region "Atributos Vista"
    ''' <summary>
    ''' These fields start at zero on each request and are filled only from the query string or the
    ''' id labels in Page_Load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idArea As Integer
    Private idNivel As Integer
    Private idEstudioAmenazaArea As Integer

#End Region

#Region "Eventos Controles"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Loading happens only when the query string has IdEstudioAmenazaArea. Without it the
            ' labels stay empty and every id field stays zero.
            If Not IsNothing(Request("IdEstudioAmenazaArea")) Then
                idEstudioAmenazaArea = Request("IdEstudioAmenazaArea")
                idNivel = Request("IdNivel")
                idEstudio = ConsultarDatosAreaAndEstudio(idEstudioAmenazaArea)
                Me.obtenerNombreEmpresaAndEstudio(idEstudio)
                ' lblIdArea was written by ConsultarDatosAreaAndEstudio just above, so that call
                ' must run before this line.
                idArea = lblIdArea.Text
                LlenarDatosArea(idEstudio, idArea)
                Me.LlenarAmenazasPorRangosdePerdida(idEstudio, idArea, idNivel)
            End If
        End If

        ' lblIdNivel is written only at the end of LlenarAmenazasPorRangosdePerdida. Non-empty
        ' text therefore means the first load completed, and the ids can be restored for postback
        ' handlers such as btnReporte_Click.
        If lblIdNivel.Text <> "" Then
            idNivel = lblIdNivel.Text
            idArea = lblIdArea.Text
            idEstudio = lblIdEstudio.Text
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudioAmenazaArea.Text <> "" Then
            idEstudioAmenazaArea = lblIdEstudioAmenazaArea.Text
        End If

    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim sgri As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        sgri = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        dsEstudio = sgri.CargarEstudio(idEstudio)
        ' Only the first row of the study table is read.
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Stores the study and area ids of the first row in labels as a side effect. With no declared
    ''' return type, it returns the study id text as Object, which the caller converts to Integer.
    ''' </summary>
    Public Function ConsultarDatosAreaAndEstudio(ByVal idEstudioAmenazaArea As Integer)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        Dim sgri As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        sgri = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaArea = sgri.CargarIdentificadoresDeEstudioAndAreaOrganizacional(idEstudioAmenazaArea)
        lblIdEstudio.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idEstudio
        lblIdArea.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idArea
        Return lblIdEstudio.Text
    End Function


    Private Sub LlenarDatosArea(ByVal idEstudio As Integer, _
                            ByVal idArea As Integer)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        Dim sgri As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        sgri = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        dsEstudioAmenazaArea = sgri.ConsultarDatosArea(idEstudio, idArea)
        ' lblIdEmpresa is read back later in Page_Load and gvRangoPerdida_RowCommand.
        lblIdEmpresa.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idEmpresa
        lblAmenazas.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).totalAmenazas
        lblArea.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).nombreArea
        lblRiesgoInherente.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).RiesgoInherente
        lblSignificadoRiesgo.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Item(0).significadoRiesgo
    End Sub

    Private Sub LlenarAmenazasPorRangosdePerdida(ByVal idEstudio As Integer, _
                            ByVal idArea As Integer, ByVal idNivel As Integer)
        Dim dsRangoPerdidaEstudio As DsRangoPerdidaEstudio
        Dim sgri As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        sgri = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        dsRangoPerdidaEstudio = sgri.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(idEstudio, idArea, idNivel)
        gvRangoPerdida.DataSource = dsRangoPerdidaEstudio
        gvRangoPerdida.DataBind()
        gvRangoPerdida.Visible = True

        Dim report As ReporteGraficaPerfileriesgoInherentePorAreaNivel3

        ' The report object attached to the viewer gets the same study, area and level, so its
        ' chart matches the grid.
        report = rvReporteGraficaPerfileriesgoInherentePorAreaNivel3.Report
        report.IdEstudio = idEstudio
        report.IdArea = idArea
        report.IdNivel = idNivel

        lblIdNivel.Text = idNivel
    End Sub

    Protected Sub gvRangoPerdida_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRangoPerdida.RowCommand
        idEstudio = lblIdEstudio.Text
        idEmpresa = lblIdEmpresa.Text
        ' Level and IdEstudioAmenazaArea come from the query string here rather than from labels.
        ' A postback keeps the page URL, so these values are still present.
        idNivel = Request("IdNivel")
        idEstudioAmenazaArea = Request("IdEstudioAmenazaArea")
        If e.CommandName = "VER" Then
            Dim IdRango As Integer
            ' CommandArgument should carry the range id bound in the grid row. CInt throws if it
            ' is not numeric.
            IdRango = CInt(e.CommandArgument)

            ' For example, level 3, study 12 and range 5 lead to
            ' PerfilRIAreaOrganizacionalNivelCuatro.aspx?IdNivel=3&IdEstudio=12&IdRango=5&IdEstudioamenazaArea=
            ' followed by the current value.
            Response.Redirect("PerfilRIAreaOrganizacionalNivelCuatro.aspx?" & "IdNivel=" & idNivel & "&" & "IdEstudio=" & idEstudio & "&" & "IdRango=" & IdRango & "&" & "IdEstudioamenazaArea=" & idEstudioAmenazaArea)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idEstudio = lblIdEstudio.Text
        idArea = lblIdArea.Text
        Response.Redirect("PerfilRIAreaOrganizacionalNivelDos.aspx?IdEstudio=" & idEstudio & "&IdArea=" & idArea)
    End Sub


    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The ids come from the fields Page_Load restored from the labels. If those labels were
        ' empty, each id is sent as 0.
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorAreaNivel3.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdArea=" & idArea & "&IdNivel=" & idNivel)
    End Sub
#End Region


End Class
