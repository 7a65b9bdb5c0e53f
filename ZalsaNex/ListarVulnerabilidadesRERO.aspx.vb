Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page lists a company's vulnerabilities in a paged grid and lets the user filter them by numeric
''' code or by description. The company id arrives in the query string on first load and is carried
''' across postbacks in a label.
''' </summary>
Public Class ListarVulnerabilidadesRERO
    Inherits BasePage

    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblVulnerabilidades As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblCodigoNoValido As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoVulnerabilidad As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaVulnerabilidad As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblBuscar As Global.System.Web.UI.WebControls.Label
    Protected WithEvents rblCriterio As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents rfvTipoBusqueda As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblSeleccionCriterio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtCriterio As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnBuscar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents rfvBusqueda As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblBusqueda As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Set on every load from lblIdEmpresa.Text, so handlers that run after Page_Load (search,
    ''' back) see the company id on postbacks. It stays 0 when the label is empty.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request so that business-logic errors shown earlier do not persist into
        ' later postbacks.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Without an IdEmpresa parameter, neither the company name nor the grid is loaded, and
            ' the grid stays unbound.
            If Not IsNothing(Request("IdEmpresa")) Then
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                LlenarDatosVulnerabilidades(CInt(Request("IdEmpresa")))
            End If

            ' Stores the raw query-string value in the label, whose text survives postbacks
            ' through view state. For example, ?IdEmpresa=12 leaves "12" here, and the check below
            ' then sets idEmpresa to 12 on every later request.
            lblIdEmpresa.Text = Request("IdEmpresa")

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub


#Region "METODOS"

    ''' <summary>
    ''' Fetches the company dataset through the service locator and shows the name from its first
    ''' row. It assumes the company exists, since row 0 is read without a row-count check.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Initial, unfiltered fill of the grid. When the first table has rows it binds all of the
    ''' company's vulnerabilities; otherwise it hides the grid and shows the localized "lblNoExiste"
    ''' message.
    ''' </summary>
    Private Sub LlenarDatosVulnerabilidades(ByVal idEmpresa As Integer)

        Dim configuracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim dsVulnerabilidad As DsVulnerabilidad
        dsVulnerabilidad = configuracionElementoSGR.ConsultarVulnerabilidades(idEmpresa)

        'Verifica que la tabla contenga datos
        If dsVulnerabilidad.Tables(0).Rows.Count > 0 Then
            'Define el datasource de la tabla 
            gvListaVulnerabilidad.DataSource = dsVulnerabilidad
            gvListaVulnerabilidad.DataBind()
            gvListaVulnerabilidad.Visible = True
            lblNoVulnerabilidad.Visible = False
        Else
            gvListaVulnerabilidad.Visible = False
            lblNoVulnerabilidad.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoVulnerabilidad.Visible = True
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The grid is rebound from a fresh query on every page change, so this handler repeats
    ''' whichever query the user last ran. The description is remembered in ViewState and a code
    ''' search clears it, so paging after a code search falls back to the company's full list.
    ''' </summary>
    Protected Sub gvListaVulnerabilidad_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvListaVulnerabilidad.PageIndexChanging

        Dim idEmpresa As Integer
        ' Reads the company id again from Request rather than from the idEmpresa field that
        ' Page_Load sets.
        idEmpresa = CType(Request("IdEmpresa"), Integer)

        Dim configuracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim dsVulnerabiidades As DsVulnerabilidad
        If ViewState("DescripcionBusqueda") IsNot Nothing Then
            dsVulnerabiidades = configuracionElementoSGR.BuscarVulnerabilidadPorDescripcion(idEmpresa, CStr(ViewState("DescripcionBusqueda")))
        Else
            dsVulnerabiidades = configuracionElementoSGR.ConsultarVulnerabilidades(idEmpresa)
        End If

        ' PageIndex is set before DataBind so that the requested page of rows is rendered from the
        ' rebound data.
        gvListaVulnerabilidad.PageIndex = e.NewPageIndex
        gvListaVulnerabilidad.DataSource = dsVulnerabiidades
        gvListaVulnerabilidad.DataBind()

    End Sub

    'METODO PARA VOLVER AL CARGUE MASIVO 
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click

        ' Passes the current company id back so the target page reopens on the same company.
        Response.Redirect("ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" & CStr(idEmpresa))

    End Sub

    ''' <summary>
    ''' Runs the search chosen in rblCriterio. Each branch sets the visibility of the grid and both
    ''' message labels so that only one of them shows.
    ''' </summary>
    Protected Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        Dim configuracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim dsVulnerabilidad As DsVulnerabilidad

        ' The selected values "codigo" and "descripcion" choose the branch; any other value leaves
        ' the display unchanged.
        If rblCriterio.SelectedValue = "codigo" Then
            'Se esta buscando por codigo
            ViewState("DescripcionBusqueda") = Nothing
            Dim idVulnerabilidad As Integer
            ' TryParse guards the conversion. For example, "42" searches for id 42, while "4a"
            ' shows lblCodigoNoValido and hides both the grid and the empty-result message.
            If Integer.TryParse(txtCriterio.Text, idVulnerabilidad) Then

                'Los datos son correctos por lo tanto asigna
                idVulnerabilidad = CInt(txtCriterio.Text)

                ' The argument order here is id then company, the reverse of the description
                ' search.
                dsVulnerabilidad = configuracionElementoSGR.BuscarVulnerabilidadPorIdentificador(idVulnerabilidad, idEmpresa)

                If dsVulnerabilidad.Tables(0).Rows.Count > 0 Then

                    'Define la tabla con el datasource respectivo 
                    gvListaVulnerabilidad.DataSource = dsVulnerabilidad
                    gvListaVulnerabilidad.DataBind()
                    gvListaVulnerabilidad.Visible = True
                    lblNoVulnerabilidad.Visible = False
                    lblCodigoNoValido.Visible = False
                Else

                    gvListaVulnerabilidad.Visible = False
                    lblNoVulnerabilidad.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                    lblNoVulnerabilidad.Visible = True
                    lblCodigoNoValido.Visible = False

                End If

            Else

                'En el caso en que el codigo no sea valido lo debe mostrar
                lblCodigoNoValido.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido")))
                lblCodigoNoValido.Visible = True
                gvListaVulnerabilidad.Visible = False
                lblNoVulnerabilidad.Visible = False

            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then

            'Se esta buscando por descripcion
            Dim descripcion As String = txtCriterio.Text
            ' Saved before querying so that paging later reruns the same description filter
            ' instead of the full list.
            ViewState("DescripcionBusqueda") = descripcion

            ' Uses the idEmpresa field filled in Page_Load, so the search is scoped to the company
            ' whose id is held in lblIdEmpresa.
            dsVulnerabilidad = configuracionElementoSGR.BuscarVulnerabilidadPorDescripcion(idEmpresa, descripcion)

            ' Only the first table's row count decides between showing the grid and showing the
            ' localized "lblNoExiste" message.
            If dsVulnerabilidad.Tables(0).Rows.Count > 0 Then

                'Define el datasource de la tabla 
                gvListaVulnerabilidad.DataSource = dsVulnerabilidad
                gvListaVulnerabilidad.DataBind()
                gvListaVulnerabilidad.Visible = True
                lblNoVulnerabilidad.Visible = False
                lblCodigoNoValido.Visible = False
            Else
                gvListaVulnerabilidad.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoVulnerabilidad.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                lblNoVulnerabilidad.Visible = True
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub

End Class
