' Shows one drill-down level of an inherent-risk profile for a single scenario. On first load it
' turns the query string's IdEstudioAmenazaEscenario into study and scenario ids, fills header
' labels, binds a grid of threats spread over loss ranges, and points the chart report at the same
' ids. The ids are kept in label text so that Page_Load can rebuild the page fields from them on
' postbacks. The grid's row command, the back button and the report button then redirect with
' those ids.
Imports Com.Alvozo

Public Class PerfilRIEscenarioNivelTres
    Inherits BasePage

    ''' <summary>
    ''' These plain instance fields start at zero on every request, so they have to be restored from
    ''' the labels in Page_Load before any click handler uses them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEscenario As Integer
    Dim idNivel As Integer
    Dim idEstudioAmenazaEscenario As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The order here matters: ConsultarDatosEscenarioAndEstudio writes lblIdEscenario, which
        ' is read just below, and LlenarDatosEscenario writes lblIdEmpresa, which is read in the
        ' label block further down.
        If Not Me.IsPostBack Then
            If (Not IsNothing(Request("IdEstudioAmenazaEscenario"))) Then
                idEstudioAmenazaEscenario = CInt(Request("IdEstudioAmenazaEscenario"))
                idNivel = CInt(Request("IdNivel"))
                idEstudio = ConsultarDatosEscenarioAndEstudio(idEstudioAmenazaEscenario)
                obtenerNombreEmpresaAndEstudio(idEstudio)
                idEscenario = lblIdEscenario.Text
                LlenarDatosEscenario(idEstudio, idEscenario)
                LlenarAmenazasPorRangosdePerdida(idEstudio, idEscenario, idNivel)
            End If

        End If
        ' This runs on every request, including the first. lblIdNivel is only set by
        ' LlenarAmenazasPorRangosdePerdida, so the fields are reloaded only after a first load
        ' that had the query parameter. Otherwise they stay at zero.
        If Me.lblIdNivel.Text <> "" Then
            idNivel = CInt(Me.lblIdNivel.Text)
            idEscenario = CInt(Me.lblIdEscenario.Text)
            idEstudio = CInt(Me.lblIdEstudio.Text)
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdEstudioAmenazaEscenario.Text <> "" Then
            idEstudioAmenazaEscenario = CInt(Me.lblIdEstudioAmenazaEscenario.Text)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As LogicaNegocio.DsEstudio
        Dim sistemaGestionRiesgosEtapaUno As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' There is no declared return type, so the study id comes back as Object holding the label
    ''' text, and the caller converts it to Integer. Only row 0 of the result is read.
    ''' </summary>
    Public Function ConsultarDatosEscenarioAndEstudio(ByVal idEstudioAmenazaEscenario As Integer)

        Dim sistemaGestionRiesgosEtapaDos As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As LogicaNegocio.DsEstudioAmenazaEscenario
        ds = sistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndEscenario(idEstudioAmenazaEscenario)
        Me.lblIdEstudio.Text = ds.TblEstudioAmenazaEscenario(0).idEstudio
        Me.lblIdEscenario.Text = ds.TblEstudioAmenazaEscenario(0).idEscenario
        Return Me.lblIdEstudio.Text

    End Function
    ''' <summary>
    ''' Only the first result row is read. lblIdEmpresa filled here is the source of idEmpresa that
    ''' btnReporte_Click later puts in its URL.
    ''' </summary>
    Private Sub LlenarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer)
        Dim sistemaGestionRiesgosEtapaDos As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As LogicaNegocio.DsEstudioAmenazaEscenario
        ds = sistemaGestionRiesgosEtapaDos.ConsultarDatosEscenario(idEstudio, idEscenario)
        Me.lblIdEmpresa.Text = ds.TblEstudioAmenazaEscenario(0).idEmpresa
        Me.lblAmenazas.Text = ds.TblEstudioAmenazaEscenario(0).TotalAmenazas
        Me.lblEscenario.Text = ds.TblEstudioAmenazaEscenario(0).descripcionEscenario
        Me.lblRiesgoInherente.Text = ds.TblEstudioAmenazaEscenario(0).RiesgoInherente
        Me.lblSignificadoRiesgo.Text = ds.TblEstudioAmenazaEscenario(0).significadoRiesgo
    End Sub

    ''' <summary>
    ''' The chart report gets the same study, scenario and level as the grid, so the two show the
    ''' same data. Saving the level in lblIdNivel is what lets later postbacks restore the fields.
    ''' </summary>
    Private Sub LlenarAmenazasPorRangosdePerdida(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idNivel As Integer)
        Dim sistemaGestionRiesgosEtapaDos As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsAmenazasRangos As LogicaNegocio.DsRangoPerdidaEstudio = sistemaGestionRiesgosEtapaDos.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(idEstudio, idEscenario, idNivel)
        gvRangoPerdida.DataSource = dsAmenazasRangos
        gvRangoPerdida.DataBind()
        Me.gvRangoPerdida.Visible = True
        Dim report As Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorEscenarioNivel3
        report = rvReporteGraficaPerfileriesgoInherentePorEscenarioNivel3.Report
        report.IdEstudio = idEstudio
        report.IdEscenario = idEscenario
        report.IdNivel = idNivel
        Me.lblIdNivel.Text = idNivel
    End Sub

    Protected Sub gvRangoPerdida_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRangoPerdida.RowCommand
        idEstudio = Me.lblIdEstudio.Text
        ' The level and link id are read again from the request, not from the labels, while the
        ' study id comes from its label.
        idNivel = CInt(Request("IdNivel"))
        idEstudioAmenazaEscenario = CInt(Request("IdEstudioAmenazaEscenario"))

            If e.CommandName = "VER" Then
            ' CommandArgument carries the loss-range id. For example, an argument of "3" becomes
            ' IdRango=3 in the level-four URL.
            Dim idRango As Integer = CType(e.CommandArgument, Integer)
            Response.Redirect("PerfilRIEscenarioNivelCuatro.aspx?" & "IdNivel=" & idNivel & "&IdEstudio=" & idEstudio & "&IdRango=" & idRango & "&IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario)

        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        idEstudio = Me.lblIdEstudio.Text
        idEscenario = Me.lblIdEscenario.Text
        ' Goes back one level, passing the study and scenario ids taken from the labels.
        Response.Redirect("PerfilRIEscenarioNivelDos.aspx?" & "IdEstudio=" & idEstudio & "&IdEscenario=" & idEscenario)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Every id here comes from the fields that Page_Load restored from the labels during this
        ' postback.
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorEscenarioNivel3.aspx?" & "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEscenario=" & idEscenario & "&IdNivel=" & idNivel)
    End Sub

End Class
