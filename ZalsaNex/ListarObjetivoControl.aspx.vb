Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Lista los objetivos de control de la empresa; desde aquí se agregan, editan y eliminan
''' (EditarObjetivoControl) y se abre su reporte.
''' </summary>
Partial Public Class ListarObjetivoControl
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Errors are hidden on each request. RowCommand, which runs later, shows them again when a
        ' delete fails.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Request values are copied into labels without encoding, so later postbacks read them
            ' from view state. IdEmpresa is converted with CInt right away, so it has to be
            ' present and numeric.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
            CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            LlenarDatosObjetivos(CInt(lblIdEmpresa.Text))
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        lblNombreEmpresa.Text = servicio.CargarEmpresa(idEmpresa).tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosObjetivos(ByVal idEmpresa As Integer)
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim objetivos As DsObjetivoControl = servicio.ConsultarObjetivosControlPorEmpresa(idEmpresa)
        ' Tables(0) of DsObjetivoControl decides between the bound, visible grid and the
        ' "lblNoExiste" label.
        If objetivos.Tables(0).Rows.Count > 0 Then
            gvListaObjetivo.DataSource = objetivos
            gvListaObjetivo.DataBind()
            gvListaObjetivo.Visible = True
            lblNoObjetivo.Visible = False
        Else
            gvListaObjetivo.Visible = False
            lblNoObjetivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoObjetivo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Los parámetros que EditarObjetivoControl lee: IdEmpresa, IdEstudio y, desde el estudio, IdEstudioEscenario.
    ''' </summary>
    Private Function ParametrosVolver() As String
        ' IdEstudio is always added, even when empty, while IdEstudioEscenario is added only when
        ' set. Example: empresa 5, no estudio and escenario 12 give
        ' "IdEmpresa=5&IdEstudio=&IdEstudioEscenario=12".
        Dim parametros As String = "IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text
        If lblIdEstudioEscenario.Text <> "" Then
            parametros &= "&IdEstudioEscenario=" & lblIdEstudioEscenario.Text
        End If
        Return parametros
    End Function

    Protected Sub gvListaObjetivo_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaObjetivo.RowCommand
        ' The session is read before the command is checked because deletion passes
        ' sesion.IdUsuario together with the objective id.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Try
            If e.CommandName = "EDITAR" Then
                Response.Redirect("EditarObjetivoControl.aspx?IdObjetivo=" & CStr(e.CommandArgument) & "&" & ParametrosVolver())
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                servicio.EliminarObjetivoControl(CInt(e.CommandArgument), sesion.IdUsuario)
                ' A successful deletion reloads this page with the same parameters. A business
                ' exception skips the redirect and fills ucErroresLN.
                Response.Redirect("ListarObjetivoControl.aspx?" & ParametrosVolver())
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaObjetivo_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaObjetivo.PageIndexChanging
        ' The data source is not kept between postbacks, so the new page index is set before
        ' LlenarDatosObjetivos queries and binds again.
        gvListaObjetivo.PageIndex = e.NewPageIndex
        LlenarDatosObjetivos(CInt(lblIdEmpresa.Text))
    End Sub

    Protected Sub btnAgregarObjetivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarObjetivo.Click
        Response.Redirect("EditarObjetivoControl.aspx?" & ParametrosVolver())
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The report receives only IdEmpresa; study and scenario are not passed.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteObjetivosControl.aspx?IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' When a study scenario is present, Volver goes to the scenario-objective page in
        ' SistemaGestionRiesgos. Response.Redirect ends the request, so ElementosSGR is reached
        ' only otherwise.
        If lblIdEstudioEscenario.Text <> "" Then
            Response.Redirect("../SistemaGestionRiesgos/EstablecerRelacionObjetivosControlConEscenarios.aspx?" & ParametrosVolver())
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

End Class
