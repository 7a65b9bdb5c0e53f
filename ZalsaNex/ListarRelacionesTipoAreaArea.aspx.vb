' Lists the organizational areas linked to an area type of a company, lets the user delete a link,
' and redirects to the page for adding links or back to the list of area types. On the first
' request the IdEmpresa and IdTipoArea query values are copied into labels and used to load the
' company name, the type description and the grid. Every request then parses those labels back
' into the idEmpresa and idTipoArea fields, which the grid events and buttons use to requery data
' or build redirect URLs. Business-rule errors from deletion are shown in ucErroresLN.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ListarRelacionesTipoAreaArea
    Inherits BasePage

    '''<summary>
    '''Control lblIdTipoArea.
    '''</summary>
    Protected WithEvents lblIdTipoArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEmpresa.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblRuta.
    '''</summary>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNomEmpresa.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblPaso.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblTitulo.
    '''</summary>
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ucErroresLN.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''Control lblDatosTipoArea.
    '''</summary>
    Protected WithEvents lblDatosTipoArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNoRelacion.
    '''</summary>
    Protected WithEvents lblNoRelacion As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control gvListaRelTipoAreaArea.
    '''</summary>
    Protected WithEvents gvListaRelTipoAreaArea As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control btnEstablecerRelacion.
    '''</summary>
    Protected WithEvents btnEstablecerRelacion As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Plain fields start at zero on each request; Page_Load refills them from the label text, and
    ''' they stay zero when a label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoArea As Integer

#Region "Métodos y funciones de la página"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of every load, so an error shown by RowCommand appears only in that
        ' one response.
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Request("IdEmpresa")
                ' CInt throws if the query value is not numeric, since the label holds the raw
                ' text.
                CargarNombreEmpresa(CInt(Me.lblIdEmpresa.Text))
            End If

            If Not IsNothing(Request("IdTipoArea")) Then
                Me.lblIdTipoArea.Text = Request("IdTipoArea")
                ' Grid and type description load only on the first request; later postbacks
                ' rebuild the grid only through paging or by redirecting.
                cargarAreasAsociadasATipoArea(CInt(Me.lblIdTipoArea.Text))
                cargarNombreTipoArea(CInt(Me.lblIdTipoArea.Text))
            End If

        End If

        ' Runs on postbacks as well. Control events fire after Load, so RowCommand, paging and the
        ' buttons see the ids parsed here.
        If Me.lblIdTipoArea.Text <> "" Then
            idTipoArea = CInt(Me.lblIdTipoArea.Text)
        End If

        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

    End Sub

    'Carga el nombre de la empresa a la cual va dirigido el listado
    Private Sub CargarNombreEmpresa(ByVal idEmp As Integer)

        Dim ConfiguracionEmpresaNegocio As IConfiguracionEmpresa _
            = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa

        dsEmp = ConfiguracionEmpresaNegocio.CargarEmpresa(idEmp)

        ' Only the name in the first returned row is shown.
        Me.lblNombreEmpresa.Text = dsEmp.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    Protected Sub cargarNombreTipoArea(ByVal idTipoArea As Integer)

        Dim PlanContinuidadNegocio As IPlanContinuidadNegocio = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsTipo As DsTipoArea
        dsTipo = PlanContinuidadNegocio.ConsultarTipoDeAreaPorId(idTipoArea)
        If dsTipo.TblTipoArea.Count > 0 Then
            ' For example, type 3 with description Finanzas yields the resource text followed by
            ' ": 3-Finanzas". With no rows the label keeps its previous text.
            Me.lblDatosTipoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTipoArea")) & ": " & dsTipo.TblTipoArea(0).idTipoArea & "-" _
                                       & dsTipo.TblTipoArea(0).descripcionTipoArea
        End If
    End Sub

    ''' <summary>
    ''' Carga las areas organizacionales asociadas a un tipo de area
    ''' </summary>
    ''' <param name="idTipoArea">Id del tipo de area que se va a consultar</param>
    Protected Sub cargarAreasAsociadasATipoArea(ByVal idTipoArea As Integer)
        Dim PlanContinuidadNegocio As IPlanContinuidadNegocio = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsAreas As DsAreaOrganizacional
        dsAreas = PlanContinuidadNegocio.ConsultarAreasAsociadasATipoArea(idTipoArea)
        ' An empty result hides the grid and shows the localized "no associated areas" message
        ' instead.
        If dsAreas.TblAreaOrganizacional.Count > 0 Then
            Me.gvListaRelTipoAreaArea.DataSource = dsAreas
            Me.gvListaRelTipoAreaArea.DataBind()

            Me.gvListaRelTipoAreaArea.Visible = True
            Me.lblNoRelacion.Visible = False
        Else
            Me.gvListaRelTipoAreaArea.Visible = False
            Me.lblNoRelacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteAreasAsociadas"))
            Me.lblNoRelacion.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Permite eliminar una relación de un tipo con un área
    ''' </summary>
    Protected Sub gvListaRelTipoAreaArea_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRelTipoAreaArea.RowCommand
        Try
            ' Any other command name is ignored. The row's CommandArgument is parsed as the
            ' integer id of the relation to delete.
            If e.CommandName = "ELIMINAR" Then
                Dim Id As Integer = CInt(e.CommandArgument)
                Dim PlanContinuidadNegocio As IPlanContinuidadNegocio = _
                    LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
                PlanContinuidadNegocio.EliminarRelacionTipoAreaArea(Id)
                ' Redirecting reloads the page as a fresh request, so the grid is requeried
                ' without the deleted relation. The ids come from the fields set in Page_Load.
                Response.Redirect("ListarRelacionesTipoAreaArea.aspx?IdTipoArea=" & idTipoArea & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught and displayed. Any other exception, including
            ' a failed CInt on the argument, propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaRelTipoAreaArea_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRelTipoAreaArea.PageIndexChanging

        Dim PlanContinuidadNegocio As IPlanContinuidadNegocio = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsAreas As DsAreaOrganizacional
        ' The grid keeps no data between requests, so the areas are queried again for the stored
        ' type before showing the new page.
        dsAreas = PlanContinuidadNegocio.ConsultarAreasAsociadasATipoArea(idTipoArea)

        ' PageIndex must be set before DataBind so the binding renders the requested page slice.
        gvListaRelTipoAreaArea.PageIndex = e.NewPageIndex
        gvListaRelTipoAreaArea.DataSource = dsAreas
        gvListaRelTipoAreaArea.DataBind()
    End Sub

    Protected Sub btnEstablecerRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstablecerRelacion.Click
        ' Passes both ids on so the next page keeps the same type and company context.
        Response.Redirect("EstablecerRelacionTipoAreaArea.aspx?IdTipoArea=" & idTipoArea & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Only the company id is needed to return to its list of area types.
        Response.Redirect("ListarTiposDeArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
