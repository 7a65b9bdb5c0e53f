''' <summary>
''' Drives a page that creates or edits one loss type for a company. On the first request it reads
''' the company and loss-type ids from the query string, shows the company name and loads any
''' existing record into the text boxes. It copies those ids into labels so they survive postbacks.
''' Accept builds a one-row DsTipoPerdida, saves it through the IRero service and swaps the visible
''' buttons. The navigation buttons then redirect using the ids held in the fields and labels.
''' </summary>
Public Class EditarTipoPerdida
    Inherits BasePage
    ''' <summary>
    ''' Refilled from the labels at the end of every Page_Load, so the redirect handlers, which run
    ''' after Load, can use them.
    ''' </summary>
    Dim idEmpresa, idTipoPerdida As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These buttons start hidden on each request and reappear only after a successful save in
        ' AgregarProductoTipoPerdida.
        btnAdicionarOtroTipoPerdida.Visible = False
		ucErroresLN.Visible = False
		btnModificar.Visible = False
		' The query string is read only on the first request; later postbacks rely on the label
		' texts instead.
		If Not Page.IsPostBack Then

			If Not IsNothing(Request.Params("IdEmpresa")) Then
				CargarNombreEmpresa(Request("IdEmpresa"))
				Me.lblIdEmpresa.Text = Request("IdEmpresa")

			End If

			If Not IsNothing(Request.Params("IdTipoPerdida")) Then
				CargarTipoPerdida(Request.Params("IdTipoPerdida"))
				Me.lblIdTipoPerdida.Text = Request.Params("IdTipoPerdida")

			End If
		End If

        If Me.lblIdTipoPerdida.Text <> "" Then
            idTipoPerdida = Me.lblIdTipoPerdida.Text
        End If
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ServicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        ServicioEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads the first row of the result, so the company id must match at least one row.
        Me.lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub
    Private Sub CargarTipoPerdida(ByVal IdTipoPerdida As Integer)


        Dim servicio As Com.Alvozo.LogicaNegocio.RERO.IRero
        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Dim dsTipoPerdida As Com.Alvozo.LogicaNegocio.DsTipoPerdida
        dsTipoPerdida = servicio.ConsultarTipoPerdidaPorIdTipoPerdida(IdTipoPerdida)

		Me.txtTipoPerdida.Text = dsTipoPerdida.TblTipoPerdida(0).descripcionTipo

        ' The code column can be null, which leaves the code box blank.
        If dsTipoPerdida.TblTipoPerdida(0).IscodigoNull Then
            Me.txtCodigo.Text = ""
        End If

        If Not dsTipoPerdida.TblTipoPerdida(0).IscodigoNull Then
            Me.txtCodigo.Text = dsTipoPerdida.TblTipoPerdida(0).codigo
        End If


    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
		If Page.IsValid Then

			AgregarProductoTipoPerdida()

		End If

	End Sub

    Private Sub AgregarProductoTipoPerdida()

        Dim servicio As Com.Alvozo.LogicaNegocio.RERO.IRero
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idUsuario As Integer

        idUsuario = datosSesion.IdUsuario


        '*******CREAR TBL TIPO PERDIDA*******
        Dim dsTipoPerdida As New Com.Alvozo.LogicaNegocio.DsTipoPerdida
        dsTipoPerdida.TblTipoPerdida.AddTblTipoPerdidaRow(dsTipoPerdida.TblTipoPerdida.NewTblTipoPerdidaRow)

		' An empty label means a new record, so id 0 is sent; a record loaded from the query
		' string keeps its own id.
		If Not Me.lblIdTipoPerdida.Text = "" Then
			dsTipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida = Me.lblIdTipoPerdida.Text
		Else
			dsTipoPerdida.TblTipoPerdida.Item(0).idTipoPerdida = 0
		End If

        dsTipoPerdida.TblTipoPerdida(0).idEmpresa = lblIdEmpresa.Text
        dsTipoPerdida.TblTipoPerdida(0).descripcionTipo = txtTipoPerdida.Text
        dsTipoPerdida.TblTipoPerdida(0).codigo = txtCodigo.Text
        dsTipoPerdida.TblTipoPerdida(0).idUsuario = idUsuario

        '*******GUARDAR TIPO PERDIDA*****
        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Try

                ' The value returned by the save becomes the record's id in the label, which
                ' btnModificar then passes in its redirect.
                lblIdTipoPerdida.Text = servicio.GuardarTipoPerdida(dsTipoPerdida)

				Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnAdicionarOtroTipoPerdida.Visible = True
            Me.btnAceptar.Visible = False
            Me.btnModificar.Visible = True

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    Protected Sub btnAdicionarOtroTipoPerdida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroTipoPerdida.Click
        ' Omitting IdTipoPerdida reopens the page as an empty form for the same company.
        Response.Redirect("EditarTipoPerdida.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarTipoPerdida.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL the session holds under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))


    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Reloads the page for the record just saved, so its values are loaded again through
        ' CargarTipoPerdida.
        Response.Redirect("EditarTipoPerdida.aspx?IdEmpresa=" & idEmpresa & "&IdTipoPerdida=" & Me.lblIdTipoPerdida.Text)

    End Sub
End Class
