Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Creates or edits a business continuity requirement for one company. On the first load it reads
''' IdEmpresa and IdRequerimientoBcp from the query string, fills the company name and the
''' requirement fields, and keeps both ids in labels so they survive postbacks. Page_Load copies
''' those labels back into the fields on every request. Saving sends a one-row dataset to the
''' plan-continuity service: a new requirement then goes on to weight assignment, while an edit
''' shows a success message and swaps the visible buttons.
''' </summary>
Public Class EditarRequerimientoBcp
    Inherits BasePage

    ''' <summary>
    ''' These reset on each request and are only set at the end of Page_Load, so click handlers,
    ''' which run after Load, see the values restored from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idRequerimientoBcp As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request; only a successful save in AgregarRequerimiento shows it again.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False

        ' The query string is read only on the first GET; postbacks rely on the label text kept in
        ' view state.
        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not IsNothing(Request.Params("IdRequerimientoBcp")) Then
                CargarRequerimiento(Request.Params("IdRequerimientoBcp"))
                lblIdRequerimientoBcp.Text = Request.Params("IdRequerimientoBcp")
            End If
        End If

        ' For a new requirement the label is empty, so idRequerimientoBcp stays at 0.
        If lblIdRequerimientoBcp.Text <> "" Then
            idRequerimientoBcp = CInt(lblIdRequerimientoBcp.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servLNempresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As DsEmpresa
        dsEmpresas = servLNempresa.CargarEmpresa(IdEmpresa)
        ' This reads row 0 without checking the row count, so a company id with no row throws
        ' here.
        lblNombreEmpresa.Text = dsEmpresas.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarRequerimiento(ByVal idRequerimientoBcp As Integer)
        Dim servLNRequerimientoBcp As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientoBcp As DsRequerimientoBcp
        dsRequerimientoBcp = servLNRequerimientoBcp.ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp)
        txtDescripcionRequerimiento.Text = dsRequerimientoBcp.TblRequerimientoBcp(0).descripcionRequerimiento
        ' Typed dataset properties throw when the column holds DBNull, so each nullable column is
        ' checked before it is read.
        If dsRequerimientoBcp.TblRequerimientoBcp(0).IsdetalleRequerimientoNull Then
            txtDetalleRequerimiento.Text = ""
        Else
            txtDetalleRequerimiento.Text = dsRequerimientoBcp.TblRequerimientoBcp(0).detalleRequerimiento
        End If

        If dsRequerimientoBcp.TblRequerimientoBcp(0).IscodigoNull Then
            txtCodigo.Text = ""
        Else
            txtCodigo.Text = dsRequerimientoBcp.TblRequerimientoBcp(0).codigo
        End If
    End Sub

    Protected Sub cvDetalleRequerimiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleRequerimiento.ServerValidate
        ' The validator compares the length of the detail text against the textbox's MaxLength.
        ' The message text is set on every call, whatever the result.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleRequerimiento.MaxLength)
        cvDetalleRequerimiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleRequerimiento.MaxLength)
    End Sub

    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        ' IsValid includes the result of cvDetalleRequerimiento_ServerValidate.
        If Me.Page.IsValid() Then
            AgregarRequerimiento()
        End If
    End Sub


    Protected Sub AgregarRequerimiento()

        Dim SessionDatos As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idUsuario As Integer
        idUsuario = SessionDatos.IdUsuario

        Dim dsRequerimientoBcp As New DsRequerimientoBcp


        ' This adds a blank row so that row 0 exists for the assignments below.
        dsRequerimientoBcp.TblRequerimientoBcp.AddTblRequerimientoBcpRow(dsRequerimientoBcp.TblRequerimientoBcp.NewTblRequerimientoBcpRow)

        If lblIdRequerimientoBcp.Text <> "" Then
            dsRequerimientoBcp.TblRequerimientoBcp(0).idRequerimientoBcp = CInt(lblIdRequerimientoBcp.Text)
        Else
            ' An id of 0 marks an insert, and the hidden flag records it for the redirect after
            ' the save.
            dsRequerimientoBcp.TblRequerimientoBcp(0).idRequerimientoBcp = 0
            lblRequerimientoNuevo.Text = "True"
        End If
        dsRequerimientoBcp.TblRequerimientoBcp(0).idEmpresa = lblIdEmpresa.Text
        dsRequerimientoBcp.TblRequerimientoBcp(0).descripcionRequerimiento = txtDescripcionRequerimiento.Text
        dsRequerimientoBcp.TblRequerimientoBcp(0).detalleRequerimiento = txtDetalleRequerimiento.Text
        dsRequerimientoBcp.TblRequerimientoBcp(0).codigo = txtCodigo.Text
        dsRequerimientoBcp.TblRequerimientoBcp(0).idUsuario = idUsuario

        Dim servLNRequerimientoBcp As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)

        Try
            WebCambios.LlenarDatosAuditoria(dsRequerimientoBcp)
            ' The service returns the saved id, which replaces the label text.
            lblIdRequerimientoBcp.Text = servLNRequerimientoBcp.GuardarRequerimiento(dsRequerimientoBcp)

            If lblRequerimientoNuevo.Text = "True" Then
                ' For example, a saved id of 42 in company 7 goes to
                ' "...?IdRequerimientoBcp=42&IdEmpresa=7". Redirect ends the response, so the
                ' success UI below is not reached.
                Response.Redirect("AsignarPesosDeCategoriasARequerimiento.aspx?IdRequerimientoBcp=" & lblIdRequerimientoBcp.Text & "&IdEmpresa=" & idEmpresa)
            End If

            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAgregar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in this control; any other exception
            ' propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub btnAdicionarOtro_Click(sender As Object, e As EventArgs) Handles btnAdicionarOtro.Click
        ' Without IdRequerimientoBcp the page reopens blank, so the next save creates a new
        ' requirement for the same company.
        Response.Redirect("EditarRequerimientoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' The return target is the URL stored in the session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarRequerimientosBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
