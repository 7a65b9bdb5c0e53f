' Lists the areas and offices of an audit plan that the audit service returns for the session
' user, and sends the user on to per-chapter standards compliance, back to the audit results, or
' to the findings report. On first load it reads IdEmpresa, IdPlanAuditoria and Opcion from the
' request, loads the company name and the grid, and copies these values into labels. On every load
' the labels are read back into the two fields, so the click and row-command handlers, which run
' after Page_Load, can build their redirect URLs from them.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class ListarAreasOficinasParaCumplNormas
    Inherits BasePage

    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request, so errors show only on the request where the handler raised
        ' them.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ''Se carga nombre empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                ConsultarAreasOficinasParaNormas(idPlanAuditoria)
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")
            lblOpcion.Text = Request("Opcion")

        End If


        ' On a postback the fields start at zero and are restored only from the label text; an
        ' empty label, meaning the parameter was absent, leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
    End Sub
    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">int</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaLn As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresaLn = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim empresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        empresa = configuracionEmpresaLn.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so the call must return at least one row for
        ' the given id.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Consulta las areas y oficinas seleccionadas para el cumplimiento de las normas
    ''' </summary>
    ''' <param name="idPlanAuditoria">int</param>
    Private Sub ConsultarAreasOficinasParaNormas(ByVal idPlanAuditoria As Integer)
        Dim auditoriaLn As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim dsOficinasAuditoria As Com.Alvozo.LogicaNegocio.DsOficinaAuditoria
        auditoriaLn = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR), Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        Dim idUsuario As Integer
        ' Needs the session entry under WebCambios.DATOS_SESION to hold a Sesion, whose user id
        ' narrows the query.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = sesion.IdUsuario
        dsOficinasAuditoria = auditoriaLn.ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas(idPlanAuditoria, idUsuario)
        ' With no rows the grid is hidden and the "lblNoSeleccionOficinasAud" text from the Idioma
        ' global resources is shown instead.
        If dsOficinasAuditoria.TblOficinaAuditoria.Count <> 0 Then
            gvAreasYOficinas.DataSource = dsOficinasAuditoria
            gvAreasYOficinas.DataBind()
            gvAreasYOficinas.Visible = True
        Else
            gvAreasYOficinas.Visible = False
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoSeleccionOficinasAud")))
            lblExito.Visible = True
        End If

    End Sub
    Protected Sub gvAreasYOficinas_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            ' The label holds the bound flag as text, so it is compared with "False"; for those
            ' rows cells 2 and 3 are blanked.
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub
    Protected Sub gvAreasYOficinas_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreasYOficinas.RowCommand
        Try
            If e.CommandName = "VER CAPITULOS" Then
                ' The command argument is the row's office audit id, e.g. "15" gives
                ' VerCumplNormasPorCapitulo.aspx?IdOficinaAuditoria=15&IdEmpresa= followed by the
                ' restored company id.
                Dim IdAreaOficina As Integer = CInt(e.CommandArgument)
                Response.Redirect("VerCumplNormasPorCapitulo.aspx?IdOficinaAuditoria=" & CStr(IdAreaOficina) & "&IdEmpresa=" & CStr(idEmpresa))
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    Protected Sub btnVolver_Click(sender As System.Object, e As System.EventArgs) Handles btnVolver.Click
        ' Goes back to the results page with Opcion fixed at 1.
        Response.Redirect("VerResultadosAuditoriaNormas.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria) & "&Opcion=" & CStr(1))
    End Sub
    Protected Sub btnReporte_Click(sender As System.Object, e As System.EventArgs) Handles btnReporte.Click
        ' Opens the findings report with Opcion fixed at 2, using the same company and plan ids.
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteHallazgosAuditoriaSGR.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria) & "&Opcion=" & CStr(2))
    End Sub
End Class
