Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports System.Web.UI.WebControls
Imports System.Drawing

Partial Public Class VerPEyRRPorArea
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idArea As Integer

    '<summary>
    'Visual Basic .Net clase de control de página
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarAreasOrganizacionales(idEmpresa)
                ActualizarEstadoPEPorArea(idEmpresa)
            End If
        End If
        'Consultar el id de la empresa seleccionada y estab en el hidden IdEmpresa
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        'Carga el nombre de la empresa
        Dim servicioCongigEmpresa As IConfiguracionEmpresa
        servicioCongigEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioCongigEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer) As Object

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        dsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = CStr(dsMonitoreoBcp.TblMonitoreoBcp.Item(0).idMonitoreoBcp)
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    Protected Sub consultarAreasOrganizacionales(ByVal idEmpresa As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsAreas As DsAreaMonitoreoBcp
        dsAreas = servicioMonitoreoBcp.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(idEmpresa, CInt(lblIdMonitoreoBcp.Text))
        gvProteccionExistente.DataSource = dsAreas
        gvProteccionExistente.DataBind()

        generarGrafica()

    End Sub

    Protected Sub generarGrafica()
        'visualizar grafica por area
        Dim reporteGrafica As ReporteGraficaPEPorArea = CType(rvReporteGraficaPEPorArea.Report, ReporteGraficaPEPorArea)
        reporteGrafica.IdEmpresa = idEmpresa
        reporteGrafica.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub gvProteccionExistente_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProteccionExistente.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            'pinta las celadas de color dependiendo del estado
            Dim etiqueta As Label = DirectCast(e.Row.FindControl("lblColor"), Label)
            Dim colorEstado As String

            colorEstado = etiqueta.Text

            Select Case colorEstado
                Case "rojo"
                    e.Row.Cells(3).BackColor = Color.Red
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.White
                Case "amarillo"
                    e.Row.Cells(3).BackColor = Color.Yellow
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = Color.Orange
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(3).BackColor = Color.LightGreen
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select

        End If

    End Sub

    Protected Sub gvProteccionExistente_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        'Ver actividades. Redirecciona a la página VerPEyRRPorArea2doNivel, pasando el patrón de navegación:
        'Si se hace click en "VER ACTIVIDADES" se redirecciona a la pestaña "Actividades y responsables actuales"
        'Si se hace click en "VER CATEGORIAS" se redirecciona a la pestaña "Requerimientos de protección"
        Try
            If e.CommandName = "VER ACTIVIDADES" Then

                Dim idArea As Integer
                idArea = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorArea2doNivel.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdArea=" + idArea.ToString() + "&Pagina=" + CInt(1).ToString())

            ElseIf e.CommandName = "VER CATEGORIAS" Then

                Dim idArea As Integer
                idArea = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorArea2doNivel.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdArea=" + idArea.ToString() + "&Pagina=" + CInt(2).ToString())

            ElseIf e.CommandName = "VER OFICINAS" Then

                Dim idArea As Integer
                idArea = CInt(e.CommandArgument)
                Response.Redirect("VerPEyRRPorOficina.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdArea=" + idArea.ToString())

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub ActualizarEstadoPEPorArea(ByVal idEmpresa As Integer)
        'Consulta el estado de PE por area, el monitoreo de la empresa y la actualiza si se cumplen las condiciones

        '1.-Se consulta el estado de PE por área del monitoreo de la empresa.
        '2.-Se revisa si el estado es diferente de "en proceso con visto bueno" o "en proceso con comentarios".
        '3.-Sí el estado de alguna área es diferente de los 2 estados mencionados: se actualiza el estado del elemento  "VerPEyRRPorArea" en la tabla estadosElementosMonitoreo, a "verificar ok".

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        'Obtener el Id del perfil del usuario logueado
        Dim datosSesion As Sesion = DirectCast(Session.Item(WebCambios.DATOS_SESION), Sesion)

        'Actualizar el estado del elemento por única vez. Sólo aquél usuario que tenga el perfil distinto a 
        'perfil consulta es el que actualizará el estado del elemento "Verificar PE por área"
        If datosSesion.IdPerfil <> 6 Then
            servicioMonitoreoBcp.ActualizarEstadoPasoVerPEPorArea(idEmpresa)
        End If

    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        'Cuando hacemos click en esta imagen, retornamos a la página VerPEyRRDeMonitoreoActual.aspx
        Response.Redirect("VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdmonitoreoBcp=" + lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        'Cuando hacemos click en el botón imprimir, me redirecciona a una página de reporte con la información que se esta visualizando.
        Response.Redirect("../Reportes/BCP/ReportePEPorArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdMonitoreoBcp=" + lblIdMonitoreoBcp.Text)
    End Sub

End Class
