' Lists the offices of one organizational area, chosen by the IdArea query value on first load,
' and shows that area's name and its company's name. The area and company ids survive postbacks
' only as the text of lblIdArea and lblIdEmpresa, and Page_Load copies them back into fields on
' every request so paging, search and the back button can use them. Search filters within the area
' by numeric code or by name, and paging reruns that search whenever the criterion box holds text.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.Comunes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.Corporacion
Partial Public Class ListarOficinasRERO
    Inherits BasePage

    ''' <summary>
    ''' Both fields are reset on each request and refilled from the hidden labels in Page_Load, so
    ''' they keep the value 0 when a label is empty.
    ''' </summary>
    Dim idArea As Int32
    Dim idEmpresa As Int32

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        If (Not IsPostBack) Then

            'Para RERO, hay que verificar si está llegando el Id del área
            If (Not IsNothing(Request("IdArea"))) Then
                Me.idArea = CInt(Request("IdArea"))
                LlenarDatosOficinas(CInt(Request("IdArea")))
                ' This call fills lblIdEmpresa through CargarNombreArea, which Page_Load reads
                ' further down on the same request.
                CargarNombreArea(CInt(Request("IdArea")))
            End If
            ' If IdArea was missing, idArea is still 0, so the label stores "0" and later
            ' postbacks work with area 0.
            lblIdArea.Text = CStr(idArea)
        End If

        ' This runs on every request, including the first, so handlers always see the ids restored
        ' from the labels.
        If (lblIdArea.Text <> "") Then
            idArea = CInt(lblIdArea.Text)
        End If
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    Private Sub LlenarDatosOficinas(ByVal idArea As Int32)

        Dim serviciosEmp As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsOficina As DsOficina = serviciosEmp.ConsultarOficinas(idArea)

        ' An empty result hides the grid and shows the localized lblNoOficina message instead of
        ' an empty table.
        If (dsOficina.Tables(0).Rows.Count <= 0) Then
            gvListaOficina.Visible = False
            lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoOficina"))
            lblNoOficina.Visible = True
            Exit Sub
        End If

        gvListaOficina.DataSource = dsOficina
        gvListaOficina.DataBind()
        gvListaOficina.Visible = True
        lblNoOficina.Visible = False

    End Sub

    Private Sub CargarNombreArea(ByVal IdArea As Int32)

        Dim serviciosEmp As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsAreasOrg As DsAreaOrganizacional

        dsAreasOrg = serviciosEmp.CargarAreaOrganizacional(IdArea)

        ' Only the first row of the area result is read, for both the name and the owning company
        ' id.
        lblNombreArea.Text = ":  " & dsAreasOrg.TblAreaOrganizacional(0).nombreArea
        ' The company id is kept in a label so that btnVolver can still build its link on later
        ' postbacks.
        lblIdEmpresa.Text = CStr(dsAreasOrg.TblAreaOrganizacional(0).idEmpresa)
        idEmpresa = CInt(lblIdEmpresa.Text)

        CargarNombreEmpresa(idEmpresa)

    End Sub
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Int32)

        Dim serviciosEmp As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa

        dsEmpresa = serviciosEmp.CargarEmpresa(idEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub gvListaOficina_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaOficina.PageIndexChanging
        ' With criterion text present, the new page index is set first and the search is rerun, so
        ' paging moves through the filtered rows rather than the whole area list.
        If txtCriterio.Text <> "" Then
            gvListaOficina.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Exit Sub
        End If
        Dim serviciosEmp As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsOficina As DsOficina = serviciosEmp.ConsultarOficinas(Me.idArea)

        gvListaOficina.PageIndex = e.NewPageIndex
        gvListaOficina.DataSource = dsOficina
        gvListaOficina.DataBind()
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' This goes back to the area list of the same company, using idEmpresa as restored from
        ' lblIdEmpresa.
        Response.Redirect("ListarAreasRERO.aspx" & "?" & "IdEmpresa" & "=" & idEmpresa)
    End Sub


    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim serviciosEmp As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsOficina As DsOficina

        ' Only the values "codigo" and "nombre" are handled, and any other selection leaves the
        ' page unchanged.
        If (rblCriterio.SelectedValue = "codigo") Then
            Dim id As Int32

            ' Text such as "12a" fails to parse, which shows the lblValCodigoNoValido message and
            ' hides both the grid and the no-office label.
            If (Int32.TryParse(txtCriterio.Text, id) = True) Then
                id = CInt(txtCriterio.Text)

                dsOficina = serviciosEmp.BuscarOficinaPorIdentificador(id, Me.idArea)

                If (dsOficina.Tables(0).Rows.Count <= 0) Then
                    gvListaOficina.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoOficina"))
                    lblNoOficina.Visible = True

                Else
                    gvListaOficina.DataSource = dsOficina
                    gvListaOficina.DataBind()
                    gvListaOficina.Visible = True
                    lblNoOficina.Visible = False
                    lblCodigoNoValido.Visible = False

                End If

            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaOficina.Visible = False
                lblNoOficina.Visible = False
            End If
            Return
        End If

        If (rblCriterio.SelectedValue = "nombre") Then

            Dim nombre As String = txtCriterio.Text

            dsOficina = serviciosEmp.BuscarOficinaPorNombre(nombre, Me.idArea)

            If (dsOficina.Tables(0).Rows.Count <= 0) Then
                gvListaOficina.Visible = False
                lblCodigoNoValido.Visible = False
                ' A name search with no match uses the lblNoExiste resource, whereas the code
                ' search uses lblNoOficina.
                lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoOficina.Visible = True
            Else
                gvListaOficina.DataSource = dsOficina
                gvListaOficina.DataBind()
                gvListaOficina.Visible = True
                lblNoOficina.Visible = False
                lblCodigoNoValido.Visible = False
            End If
            Return
        End If


    End Sub
End Class
