''' <summary>
''' Lets the user pick a stage-one report for a company and study taken from the query string. On
''' first load it looks up the study's type and names through the stage-one risk management service
''' and copies the ids into labels. Page_Load runs before the click handlers, and on every request
''' it reads the ids back from those labels into the fields that the handlers use to build redirect
''' URLs. Type 1 studies get the application reports, and any other type gets the process report
''' with the technical sheet link disabled.
''' </summary>
Public Class ReportesManualEtapaUno
    Inherits BasePage

    ''' <summary>
    ''' These fields start at 0 on every request and are only refilled by Page_Load, from the query
    ''' string or from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                idTipoEstudio = ObtenerTipoEstudio(idEstudio)
                If idTipoEstudio <> 1 Then
                    lnkUrlFicha.Enabled = False
                End If

                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If


            ' The raw query values go into the labels. A missing parameter leaves its label empty,
            ' so the matching field stays 0 on postback.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdTipoEstudio.Text = idTipoEstudio
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = lblIdTipoEstudio.Text
        End If

    End Sub

    Private Function ObtenerTipoEstudio(ByVal IdEstudio As Integer)
        Dim objBO As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim ds As Com.Alvozo.LogicaNegocio.DsEstudio
        ds = objBO.CargarEstudio(IdEstudio)

        ' Only the first row of TblEstudio is read, so the study must exist.
        Return ds.TblEstudio(0).idTipoEstudio
    End Function

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim objBO As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEstudio
        ds = objBO.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

   
    Protected Sub lnkUrlCaracterizacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCaracterizacion.Click
        ' For example, type 2 goes to the process report and type 1 goes to the application
        ' report.
        If idTipoEstudio <> 1 Then
            Response.Redirect("../Reportes/Etapa1/ReporteCaracterizacionProcesos.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString())
        Else
            Response.Redirect("../Reportes/Etapa1/ReporteCaracterizacionAplicacion.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString())
        End If

    End Sub

    Protected Sub lnkUrlFicha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlFicha.Click
        Response.Redirect("../Reportes/Etapa1/ReporteFichaTecnicaAplicacion.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString())
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids are passed back so the previous page keeps its context.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString)
    End Sub


End Class
