Imports System.Web.UI.WebControls
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Public Class TipoImpacto
    Inherits BasePage

    ''' <summary>
    ''' On the first request only, the list and company name load only when an IdEmpresa value
    ''' arrives with the request, but permissions are applied either way; postbacks skip all of
    ''' this.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosTipoImpacto()
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            Permisos()
        End If
    End Sub

    ''' <summary>
    ''' Profile 13 keeps every button, profiles 3 and 6 lose the three add or save buttons, and any
    ''' other profile falls through with the buttons left as they are.
    ''' </summary>
    Private Sub Permisos()
        Dim sesionUsuario As Sesion
        sesionUsuario = Session(WebCambios.DATOS_SESION)
        Select Case sesionUsuario.IdPerfil
            Case 13
                'no se hace nada, puede agregar, modificar y eliminar
            Case 3, 6
                'no puede agregar ni modificar, solo ver
                btnAgregarImpacto.Enabled = False
                btnAdicionarOtroImpacto.Enabled = False
                btnAgregarTipoImpacto.Enabled = False
        End Select
    End Sub

    Private Sub LlenarDatosTipoImpacto()

        Dim dao As New DaoTipoImpacto
        Dim ds As DataSet
        ds = dao.ListarTipoImpacto()
        ' An empty first table hides the grid and shows the localized "not exists" message
        ' instead, so exactly one of the two is visible after each call.
        If (ds.Tables(0).Rows.Count <= 0) Then
            gvListaTipoImpacto.Visible = False
            lblImpacto.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblImpacto.Visible = True
        Else
            gvListaTipoImpacto.DataSource = ds.Tables(0)
            gvListaTipoImpacto.DataBind()
            gvListaTipoImpacto.Visible = True
            lblImpacto.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of the company table is read, so a lookup that returns no row throws when
    ''' Item(0) is indexed.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub gvListaTipoImpacto_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaTipoImpacto.RowCommand

        Dim IdEmpresa As Integer = Request("IdEmpresa")
        ' The grid's command argument carries the impact type id, which both commands use.
        Dim idTipoImpacto As Integer = CInt(e.CommandArgument)
        Dim dao As New DaoTipoImpacto
        Dim ds As DataSet

        Try
            Select Case e.CommandName
                Case "EDITAR"
                    ' Filling txtId with the stored id is what makes the later save take the
                    ' update path instead of inserting.
                    ds = dao.ConsultarTipoImpactoPorId(idTipoImpacto)
                    txtId.Text = ds.Tables(0).Rows(0).Item("idTipoImpacto")
                    txtDescripcion.Text = ds.Tables(0).Rows(0).Item("descripcion")
                    txtDetalle.Text = ds.Tables(0).Rows(0).Item("detalleDescripcion")
                    btnAdicionarOtroImpacto.Visible = False
                    btnAgregarTipoImpacto.Visible = True
                    mvTipoImpacto.SetActiveView(vwEdicion)
                Case "ELIMINAR"

                    ' The impact type with id 1 is never deleted from here; any other id is
                    ' deleted and the list is rebound.
                    If (idTipoImpacto <> "1") Then
                        dao.EliminarTipoImpacto(e.CommandArgument)
                        LlenarDatosTipoImpacto()
                    End If
            End Select
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaTiposProceso_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaTipoImpacto.PageIndexChanging
        Dim dao As New DaoTipoImpacto
        Dim ds As DataSet
        ' The data is fetched again on every page change, and PageIndex is set before DataBind so
        ' the new page is the one rendered.
        ds = dao.ListarTipoImpacto()
        gvListaTipoImpacto.PageIndex = e.NewPageIndex
        gvListaTipoImpacto.DataSource = ds.Tables(0)
        gvListaTipoImpacto.DataBind()
    End Sub

    Protected Sub btnAgregarImpacto_Click(sender As Object, e As EventArgs) Handles btnAgregarImpacto.Click
        ' An empty txtId marks the form as a new record for the save handler.
        txtId.Text = ""
        txtDescripcion.Text = ""
        txtDetalle.Text = ""
        btnAdicionarOtroImpacto.Visible = False
        btnAgregarTipoImpacto.Visible = True
        mvTipoImpacto.SetActiveView(vwEdicion)
    End Sub

    Protected Sub btnAgregarTipoImpacto_Click(sender As Object, e As EventArgs) Handles btnAgregarTipoImpacto.Click
        Dim dao As New DaoTipoImpacto

        Try
            ' With no id the record is inserted and the returned id is put in txtId, so pressing
            ' save again updates that record rather than inserting a duplicate.
            If txtId.Text.Trim = "" Then
                txtId.Text = dao.GuardarTipoImpacto(txtDescripcion.Text.Trim(), txtDetalle.Text.Trim())
            Else
                dao.ActualizarTipoImpacto(txtId.Text.Trim(), txtDescripcion.Text.Trim(), txtDetalle.Text.Trim())
            End If
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save the save button is hidden and "add another" shown, so the
            ' same form cannot be submitted twice by accident.
            btnAgregarTipoImpacto.Visible = False
            btnAdicionarOtroImpacto.Visible = True
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            ' On a business error the save button returns so the user can correct the input and
            ' retry.
            btnAgregarTipoImpacto.Visible = True
            btnAdicionarOtroImpacto.Visible = False
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The company id is passed on so the selection page keeps the same company.
        Response.Redirect("SeleccionarTipoImpacto.aspx" & "?IdEmpresa=" & Request("idEmpresa"))
    End Sub

    Private Sub btnAdicionarOtroImpacto_Click(sender As Object, e As EventArgs) Handles btnAdicionarOtroImpacto.Click
        txtId.Text = ""
        txtDescripcion.Text = ""
        txtDetalle.Text = ""
        btnAdicionarOtroImpacto.Visible = False
        btnAgregarTipoImpacto.Visible = True
    End Sub

    Private Sub btnRegresar_Click(sender As Object, e As EventArgs) Handles btnRegresar.Click
        ' The list is rebound before switching back so inserts, updates and deletes made in the
        ' edit view appear.
        LlenarDatosTipoImpacto()
        mvTipoImpacto.SetActiveView(vwConsulta)
    End Sub

    Private Sub gvListaTipoImpacto_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaTipoImpacto.RowDataBound
        ' Header, footer and pager rows have no delete link, so only data rows are handled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = DirectCast(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim sesionUsuario As Sesion
            sesionUsuario = Session(WebCambios.DATOS_SESION)
            Select Case sesionUsuario.IdPerfil
                Case 13
                    'no se hace nada, puede agregar, modificar y eliminar
                Case 3, 6
                    'no puede eliminar
                    lnkEliminar.Enabled = False
                    ' Clearing OnClientClick also removes any client-side script tied to the link
                    ' for profiles 3 and 6.
                    lnkEliminar.OnClientClick = ""
            End Select
        End If
    End Sub
End Class
