Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Shows, for one area of a company's current Bcp monitoring, the existing protection of each
''' office in a grid and a chart report. From there the user can drill into an office or open a
''' separate report page. On the first request the company and area ids come from the query string,
''' and the current monitoring id is fetched from the monitoring service. All three ids are kept in
''' labels so that Page_Load can restore the fields on every postback. Grid rows are colored by a
''' color name carried in each row, and the row commands and both buttons redirect with these ids.
''' </summary>
Public Class VerPEyRRPorOficina
    Inherits BasePage
    'Configuracion
    Dim idEmpresa As Integer
    'Configuracion del Monitoreo de Bcp
    Dim idMonitoreoBcp As Integer
    'Configuracion del Bcp
    Dim idArea As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' First request only: the ids arrive in the query string and are copied into labels, whose
        ' text survives postbacks while these fields do not.
        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then

                idEmpresa = Request.Item("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)

                ' Must run before consultarDatosOficinas, which reads the monitoring id from
                ' lblIdMonitoreoBcp; when IdEmpresa is absent this label is not set here.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)

            End If

            If Not IsNothing(Request.Item("IdArea")) Then

                idArea = Request.Item("IdArea")
                lblIdArea.Text = idArea

                consultarDatosOficinas(idArea)

            End If
        End If

        ' Runs on every request and rebuilds the fields from the labels; CInt throws if a label
        ' holds non-numeric text.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsDatosEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Takes the company name from the first row of the returned table.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim ServicioMonitoreoBcp As IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMonitoreo As DsMonitoreoBcp = ServicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' With no current monitoring row the label is left unchanged; otherwise the first row's id
        ' is stored, and later steps and redirects read it from the label.
        If dsMonitoreo.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreo.TblMonitoreoBcp.Item(0).idMonitoreoBcp
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    Protected Sub consultarDatosOficinas(ByVal idArea As Integer)
        Dim ServicioMonitoreoBcp As IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsOficinas As DsOficinaMonitoreoBcp = ServicioMonitoreoBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(idArea, lblIdMonitoreoBcp.Text)

        ' The creadaPorUsuario flag of the first returned row decides the whole view: true binds
        ' the grid and sets up the chart, while false hides the grid, chart and report button and
        ' shows the no-offices message.
        If dsOficinas.TblOficinaMonitoreoBcp.Item(0).creadaPorUsuario Then
            gvProteccionExistente.DataSource = dsOficinas

            gvProteccionExistente.DataBind()

            lblNoOficinas.Visible = False

            generarGrafica()
        Else
            gvProteccionExistente.Visible = False
            rvReporteGraficaPEPorOficina.Visible = False
            lblNoOficinas.Visible = True
            btnReporte.Visible = False

        End If
    End Sub

    Protected Sub generarGrafica()
        ' Passes the three ids to the report behind the viewer; the monitoring id is converted
        ' from the label's text.
        Dim reporte As ReporteGraficaPEPorOficina = CType(rvReporteGraficaPEPorOficina.Report, ReporteGraficaPEPorOficina)
        reporte.IdEmpresa = idEmpresa
        reporte.IdArea = idArea
        reporte.IdMonitoreoBcp = lblIdMonitoreoBcp.Text
    End Sub

    Protected Sub gvProteccionExistente_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProteccionExistente.RowDataBound
        ' Header and footer rows are skipped. Each data row carries its color name in the lblColor
        ' label, so "amarillo" paints cells 3 and 5 yellow with black text, and names not listed
        ' keep the default colors.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim etiqueta As Label = e.Row.FindControl("lblColor")
            Dim nombreColor As String = etiqueta.Text
            Select Case nombreColor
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
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = Color.LightGreen
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select
        End If
    End Sub

    Protected Sub gvProteccionExistente_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        Try
            Dim idOficina As Integer
            ' CommandArgument holds the office id; Pagina=1 opens the second-level page on
            ' activities and Pagina=2 opens it on categories.
            If e.CommandName = "VER ACTIVIDADES" Then
                idOficina = e.CommandArgument

                'CARGO LA PAGINA DE LA OFICINA SELECCIONADA
                Response.Redirect("VerPEyRRPorOficina2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdOficina=" & idOficina & "&Pagina=" & 1)

            ElseIf e.CommandName = "VER CATEGORIAS" Then

                idOficina = e.CommandArgument

                Response.Redirect("VerPEyRRPorOficina2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdOficina=" & idOficina & "&Pagina=" & 2)
            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are caught and shown in the error control; other
            ' exceptions propagate.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the area list, passing the company and monitoring ids.
        Response.Redirect("VerPEyRRPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Opens the report page with the same three ids, taking the area id from its label.
        Response.Redirect("../Reportes/BCP/ReportePEPorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdArea=" & lblIdArea.Text)
    End Sub
End Class
