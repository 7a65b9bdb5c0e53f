' Lists a study's threats for cost-benefit analysis and sends the user on to per-threat and report
' pages. On the first load, Page_Load reads IdEmpresa and IdEstudio from the request and keeps
' them in labels. It then loads the company and study names, then the threat grid. Every load
' copies the ids from the labels back into the fields, so grid commands and buttons can build
' their redirect URLs. obtenerNombreEmpresaAndEstudio must run before cargarAmenazas, because it
' sets actualizarEstado, which cargarAmenazas reads.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class VerAmenazasAnalisisCostoBeneficio
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on each request; Page_Load refills them from the labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioAmenaza As Integer
#Region "Sobrecarga Metodos"


#End Region

#Region "Page LifeCicle"

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If


            ' Without IdEstudio on the first load, neither the names nor the grid are loaded, and
            ' the grid stays empty.
            If Not IsNothing(Request("IdEstudio")) Then

                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = CStr(idEstudio)

                obtenerNombreEmpresaAndEstudio(idEstudio)

                cargarAmenazas(idEstudio)

            End If
        End If

        ' The labels carry the ids across postbacks, so button and grid handlers see the values
        ' read on the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If




    End Sub
#End Region

#Region "Métodos Auxiliares"


    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)



        Dim dsEstudio As DsEstudio
        Dim serviciosEstudio As ISistemaGestionRiesgosEtapaUno


        serviciosEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        dsEstudio = serviciosEstudio.CargarEstudio(idEstudio)

        ' Only the first row is read, so an empty TblEstudio throws here.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        ' Only an unfinished study arms the state update that cargarAmenazas may perform.
        If Not dsEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If

    End Sub

    Protected Sub cargarAmenazas(ByVal idEstudio As Integer)

        Dim serviciosEstudio As ISistemaGestionRiesgosEtapaCinco
        Dim dsEstudioAmenaza As DsEstudioAmenaza

        serviciosEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), ISistemaGestionRiesgosEtapaCinco)
        dsEstudioAmenaza = serviciosEstudio.ConsultarAmenazasParaRealizarAnalisisCostoBeneficio(idEstudio)

        gvListaAmenazas.DataSource = dsEstudioAmenaza
        gvListaAmenazas.DataBind()
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)


        ' And evaluates both operands; the update runs only when the study is unfinished and the
        ' session's IdPerfil is not 6. Session(WebCambios.DATOS_SESION) must hold a Sesion, or
        ' sesion.IdPerfil throws.
        If sesion.IdPerfil <> 6 And actualizarEstado Then

            serviciosEstudio.ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio(idEstudio)

        End If

    End Sub
#End Region

#Region "Eventos Controles"
    ''' <summary>
    ''' This defaults to False on every request and becomes True only during a first load of an
    ''' unfinished study.
    ''' </summary>
    Dim actualizarEstado As Boolean
    Protected Sub gvListaAmenazas_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand

        Dim serviciosEstudio As ISistemaGestionRiesgosEtapaCinco
        serviciosEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), ISistemaGestionRiesgosEtapaCinco)


        Try

            If e.CommandName = "VERCONTROLES" Then


                ' The row's CommandArgument must convert to an integer study-threat id, or CInt
                ' throws.
                idEstudioAmenaza = CInt(e.CommandArgument)

                ' idEstudio here comes from lblIdEstudio, restored in Page_Load before this
                ' handler runs.
                Response.Redirect("AnalisisCostoControlPorAmenaza.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & idEstudio)

            ElseIf e.CommandName = "VERANALISIS" Then


                idEstudioAmenaza = CInt(e.CommandArgument)

                Response.Redirect("CostoBeneficioDeControles.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & idEstudio)

            End If

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try
    End Sub
    Protected Sub gvListaAmenazas_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound

        ' Header, footer and pager rows have no lblSi or lblTerminado, so they are skipped.
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblSi As Label
            Dim lblTerminado As Label

            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)

            ' Text exactly equal to "True" shows the finished caption; any other text, including
            ' empty, shows the in-study caption.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblTerminado")))
            Else
                lblTerminado.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEnEstudio")))
            End If

        End If

    End Sub
    Protected Sub btnReporteCostoControles_Click(sender As Object, e As System.EventArgs) Handles btnReporteCostoControles.Click
        ' Each report and back button passes the company and study ids restored from the labels.
        Response.Redirect("../Reportes/Etapa5/ReporteCostoControlesPorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporteCostoBeneficio_Click(sender As Object, e As System.EventArgs) Handles btnReporteCostoBeneficio.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCostoBeneficioControlesPorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("DefinirEspecificacionesControlesEtapa5.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

#End Region


End Class
