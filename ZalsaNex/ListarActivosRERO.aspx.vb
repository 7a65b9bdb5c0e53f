Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ListarActivosRERO
    Inherits BasePage

    Dim idEmpresa As Integer 'identificador de la empresa a consultar

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        'Se consulta la base y se llena el grid con los activos que estan importados
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then

                LlenarDatosActivos(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        If (lblIdEmpresa.Text <> vbNullString) Then
            idEmpresa = lblIdEmpresa.Text
        End If


    End Sub

    'El procedimiento le pasa el id de la empresa al metodo de consultar activos y este retorna un dataset
    Private Sub LlenarDatosActivos(ByVal idEmpresa As Integer)

        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsActivoImpactado = servicio.ConsultarActivos(idEmpresa)
        'Si no hay filas en el dataset, entonces no existen activos y se mostrará el mensaje de que no existen activos asociados a la empresa.
        If ds.Tables(0).Rows.Count <= 0 Then
            gvListaActivo.Visible = False
            lblNoActivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoActivo.Visible = True
        Else
            gvListaActivo.DataSource = ds
            gvListaActivo.DataBind()
            gvListaActivo.Visible = True
            lblNoActivo.Visible = False

        End If
    End Sub


    Protected Sub gvControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaActivo.PageIndexChanging

        If ViewState("BusquedaActiva") IsNot Nothing Then
            gvListaActivo.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Return
        End If

        Dim idEpresa As Integer = Request("IdEmpresa")
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsActivoImpactado = servicio.ConsultarActivos(idEpresa)

        gvListaActivo.PageIndex = e.NewPageIndex
        gvListaActivo.DataSource = ds
        gvListaActivo.DataBind()

    End Sub

    'Metodo para optener el nombre de la empresa que se esta editando
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        'obtengo el objeto DsEmpresa con los datos de la empresa
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    'Busqueda
    Protected Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        ViewState("BusquedaActiva") = True
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim ds As DsActivoImpactado

        'Si la opcion es codigo, el usuario ingresa el identificador unico del activo
        If rblCriterio.SelectedValue = "codigo" Then
            Dim criterio As Integer
            'Si no es un numero, se solicita que sea un numero en el msj de error
            If Integer.TryParse(txtCriterio.Text, criterio) Then
                criterio = txtCriterio.Text
                ds = servicio.BuscarActivoPorIdentificador(criterio, idEmpresa)
                'Si no hay filas en el dataset, entonces no existen activos y se mostrará el mensaje de que no existen activos asociados al código del activo.
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaActivo.Visible = False
                    lblNoActivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                    lblNoActivo.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaActivo.DataSource = ds
                    gvListaActivo.DataBind()
                    gvListaActivo.Visible = True
                    lblNoActivo.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                'Si el dato ingresado no es un valor entero, entonces lanza el msj de error
                lblCodigoNoValido.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido")))
                lblCodigoNoValido.Visible = True
                gvListaActivo.Visible = False
                lblNoActivo.Visible = False

            End If

            'Si el criterio de busqueda es por nombre, muestra todas las coincidencias por nombre
        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim criterio As String
            criterio = txtCriterio.Text
            ds = servicio.BuscarActivoPorDescripcion(idEmpresa, criterio)

            If ds.Tables(0).Rows.Count <= 0 Then
                gvListaActivo.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoActivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                lblNoActivo.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaActivo.DataSource = ds
                gvListaActivo.DataBind()
                gvListaActivo.Visible = True
                lblNoActivo.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If
    End Sub


    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
