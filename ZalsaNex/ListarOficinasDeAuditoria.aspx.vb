Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Lists the areas and offices of an audit plan for the logged-in user in a grid, and sends the
''' user on to a row's threat-control compliance page, back to the audit results page, or to the
''' findings report. On first load the company and plan ids come from the query string and are
''' copied into labels. Each later request reads them back from those labels into the two fields, so
''' the redirect handlers can build their query strings.
''' </summary>
Public Class ListarOficinasDeAuditoriaSGR
    Inherits BasePage

    ''' <summary>
    ''' Rebuilt on every request in Page_Load; stays zero when neither the query string nor the
    ''' label supplies a value.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If (Not IsPostBack) Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                ConsultarAreasOficinas(idPlanAuditoria)
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If

            ' The labels carry the ids across postbacks. The raw request strings are stored, so a
            ' missing parameter leaves an empty label.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")

        End If

        ' Runs on every request, after the first-load block, so postback handlers get the ids
        ' restored.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaDs As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row of tblEmpresa; an id with no matching row makes
        ' Item(0) throw.
        lblNombreEmpresa.Text = empresaDs.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)

        Dim logica As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As DsEstudioOficina
        Dim idUsuario As Integer
        Dim sesion As Sesion

        ' The user id comes from the session object, so the listing depends on who is logged in.
        sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = sesion.IdUsuario

        ds = logica.ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria(idPlanAuditoria, idUsuario)

        ' An empty result hides the grid and shows the resource text lblNoSeleccionOficinasAud
        ' instead.
        If ds.TblEstudioOficina.Count <> 0 Then
            gvAreasYOficinas.DataSource = ds
            gvAreasYOficinas.DataBind()
            gvAreasYOficinas.Visible = True
        Else
            gvAreasYOficinas.Visible = False
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSeleccionOficinasAud"))
            lblExito.Visible = True
        End If

    End Sub

    Protected Sub gvAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then

            Dim lblCreadaPorUsuario As Label

            lblCreadaPorUsuario = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)

            ' The label holds a Boolean as text; when it reads "False", the cells at indexes 2 and
            ' 3 are blanked for that row.
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If

        End If

    End Sub

    Protected Sub gvAreasYOficinas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreasYOficinas.RowCommand
        Try
            If e.CommandName = "VER AMENAZAS" Then

                ' CommandArgument is converted implicitly; a non-numeric value throws a cast error
                ' that the ExceptionLogicaNegocio handler does not catch.
                Dim idEstudioOficinaAuditoria As Integer = e.CommandArgument

                Me.Response.Redirect("VerCumplimientoControlesPorAmenaza.aspx" _
                                     & "?IdEstudioOficinaAuditoria=" & idEstudioOficinaAuditoria _
                                     & "&IdEmpresa=" & idEmpresa)

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' Opcion is always 1 here and in the report redirect.
        Me.Response.Redirect("VerResultadosAuditoriaSGR.aspx" _
                             & "?IdEmpresa=" & idEmpresa _
                             & "&IdPlanAuditoria=" & idPlanAuditoria _
                             & "&Opcion=" & 1)

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Me.Response.Redirect("../Reportes/AuditoriaSGR/ReporteHallazgosAuditoriaSGR.aspx" _
                             & "?IdEmpresa=" & idEmpresa _
                             & "&IdPlanAuditoria=" & idPlanAuditoria _
                             & "&Opcion=" & 1)

    End Sub

End Class
