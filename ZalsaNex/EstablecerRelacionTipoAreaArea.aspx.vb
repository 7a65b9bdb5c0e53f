' Lists a company's organizational areas that are not yet linked to a given area type and lets the
' user link one of them. On the first request the page reads IdEmpresa and IdTipoArea from the
' request, keeps them in labels so they are still there on postbacks, and fills the header labels
' and the grid. On every request Page_Load copies those labels into the idEmpresa and idTipoArea
' fields, which the row command, paging and back-button handlers then use. After a successful link
' the page redirects to itself with a success parameter, which makes Page_Load show the
' confirmation message.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Public Class EstablecerRelacionTipoAreaArea
    Inherits BasePage

    Protected WithEvents lblIdTipoArea As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblDatosTipoArea As System.Web.UI.WebControls.Label
    Protected WithEvents lblNoArea As System.Web.UI.WebControls.Label
    Protected WithEvents lblRelacionExito As System.Web.UI.WebControls.Label
    Protected WithEvents gvListaAreas As System.Web.UI.WebControls.GridView
    Protected WithEvents btnVolver As System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Page fields do not survive between requests, so Page_Load fills these two fields from the
    ''' labels each time. They stay 0 when a label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoArea As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            'Obtiene la empresa desde la petición, necesario para la consulta que llena el grid.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Request.Item("IdEmpresa")
                Me.CargarNombreEmpresa(Me.lblIdEmpresa.Text)
            End If
            If Not IsNothing(Request.Item("IdTipoArea")) Then
                Me.lblIdTipoArea.Text = Request.Item("IdTipoArea")
                ' This call uses lblIdEmpresa as it was set just above, so it expects IdEmpresa to
                ' arrive in the same request.
                Me.CargarAreasParaEstablecerRelacion(Me.lblIdEmpresa.Text, Me.lblIdTipoArea.Text)
                Me.cargarNombreTipoArea(Me.lblIdTipoArea.Text)
            End If

        End If
        ' Runs on postbacks too, after the labels have been restored. The label text is converted
        ' implicitly, so "15" becomes 15.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdTipoArea.Text <> "" Then
            idTipoArea = Me.lblIdTipoArea.Text
        End If
        'Verifica si la petición trajo un parametro de éxito, de ser asi indica el mensaje correspondiente.
        If Not IsNothing(Request.Item("exito")) Then
            lblRelacionExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            lblRelacionExito.Visible = "true"
        End If

    End Sub
    ''' <summary>
    ''' Carga la información de la empresa seleccionada.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configuracioEmpresaServicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = configuracioEmpresaServicio.CargarEmpresa(idEmpresa)
        ' Takes the first row of the result, so it expects the company to exist.
        Me.lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Consulta el nombre del Tipo de Área
    ''' </summary>
    ''' <param name="idTipoArea">Identificador del Tipo de Área</param>
    Protected Sub cargarNombreTipoArea(ByVal idTipoArea As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim Ds As DsTipoArea = planContinuidadNegocio.ConsultarTipoDeAreaPorId(idTipoArea)
        ' The label is set only when the area type is found. For id 3 with description "Norte", it
        ' shows the resource text followed by ": 3-Norte".
        If Ds.TblTipoArea.Count > 0 Then
            Me.lblDatosTipoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTipoArea")) & ": " & Ds.TblTipoArea(0).idTipoArea & "-" & Ds.TblTipoArea(0).descripcionTipoArea
        End If

    End Sub
    ''' <summary>
    ''' Consulta las areas que se pueden vincular con el tipo de área
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idTipoArea">Identificador del tipo de área</param>
    Private Sub CargarAreasParaEstablecerRelacion(ByVal idEmpresa As Integer, ByVal idTipoArea As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsArea As DsAreaOrganizacional = planContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarATipoArea(idEmpresa, idTipoArea)
        ' When there are no areas left to link, the grid is hidden and the not-found message is
        ' shown, and no binding is done.
        If dsArea.Tables(0).Rows.Count <= 0 Then
            Me.gvListaAreas.Visible = False
            Me.lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoArea.Visible = True
            Return
        End If

        Me.gvListaAreas.DataSource = dsArea
        Me.gvListaAreas.DataBind()
        Me.gvListaAreas.Visible = True
        Me.lblNoArea.Visible = False

    End Sub
    ''' <summary>
    ''' Envia la petición al servicio para establecer la relacion Empresa-tipo de area y area
    ''' </summary>
    Protected Sub gvListaAreas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAreas.RowCommand
        Try
            If (e.CommandName = "ESTABLECERRELACION") Then
                Dim idArea As Integer
                ' The command argument is converted implicitly to Integer and passed to the
                ' service as the area id.
                idArea = e.CommandArgument

                Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
                planContinuidadNegocio.EstablecerRelacionTipoAreaArea(idArea, Me.idTipoArea)
                Dim exito As Integer
                exito = 1
                ' Redirecting reloads the page with a GET request, so the first-load path runs
                ' again. The linked area drops out of the list, and the Exito parameter makes the
                ' success message appear.
                Response.Redirect("EstablecerRelacionTipoAreaArea.aspx?IdTipoArea=" & Me.idTipoArea & "&IdEmpresa=" & Me.idEmpresa & "&Exito=" & exito)
            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            lblRelacionExito.Visible = False
        End Try

    End Sub

    Protected Sub gvListaAreas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAreas.PageIndexChanging

        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' The grid's data is not kept between requests, so it is queried again before rebinding.
        ' The query uses the fields that Page_Load has already filled, since Page_Load runs before
        ' this handler.
        Dim dsArea As DsAreaOrganizacional = planContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarATipoArea(idEmpresa, idTipoArea)
        Me.gvListaAreas.PageIndex = e.NewPageIndex
        Me.gvListaAreas.DataSource = dsArea
        Me.gvListaAreas.DataBind()
    End Sub
    ''' <summary>
    ''' Regresa a la lista con las Relaciones Empresa-Tipo de Área
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids are passed to the list page so it opens on the same company and area type.
        Response.Redirect("ListarRelacionesTipoAreaArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & idTipoArea)
    End Sub
End Class
