Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EditarLineaOperativa
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id for the current request only; the page object is rebuilt on every
    ''' request, so Page_Load restores it from lblIdEmpresa on postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Like idEmpresa, restored from lblIdLineaOperativa on each postback; it stays 0 when the page
    ''' opens without an IdLineaOperativa parameter.
    ''' </summary>
    Private idLineaOperativa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' On first load, query-string ids are implicitly converted to Integer and written to
        ' labels so they survive postbacks through the labels' view state.
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdLineaOperativa")) Then
                idLineaOperativa = Request.Params("IdLineaOperativa")
                CargarLineaOperativa(idLineaOperativa)
            End If
            ' Written even when the parameter is absent, so a new line shows "0" here rather than
            ' an empty label.
            lblIdLineaOperativa.Text = idLineaOperativa
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = Request.Params("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            lblIdEmpresa.Text = idEmpresa
        End If
        ' Because the labels were always filled on first load, postback handlers such as the
        ' redirect buttons read the ids restored here.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdLineaOperativa.Text <> "" Then idLineaOperativa = lblIdLineaOperativa.Text
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim servicios As IConfiguracionEmpresa
        servicios = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicios.CargarEmpresa(idEmpresa)
        ' Reads only the first row; an empty result table makes this index throw.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarLineaOperativa(ByVal IdLineaOperativa As Integer)
        Dim servicioRero As RERO.IRero
        Dim dsLineaOperativa As DsLineaOperativa

        servicioRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsLineaOperativa = servicioRero.ConsultarLineaOperativaPorIdLinea(IdLineaOperativa)
        txtNombre.Text = dsLineaOperativa.TblLineaOperativa(0).nombreLinea
        txtDescripcion.Text = dsLineaOperativa.TblLineaOperativa(0).descripcionLinea
        ' Only codigo is checked for null; nombreLinea and descripcionLinea are read as if always
        ' present.
        If Not dsLineaOperativa.TblLineaOperativa(0).IscodigoNull Then
            txtCodigo.Text = dsLineaOperativa.TblLineaOperativa(0).codigo
        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        ' IsValid includes the result of cvDescripcionLinea_ServerValidate, so a description
        ' longer than MaxLength blocks the save.
        If Me.Page.IsValid Then
            AgregarLineaOperativa()
        End If
    End Sub

    Private Sub AgregarLineaOperativa()
        Dim IdUsuario As Integer

        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        IdUsuario = sesion.IdUsuario
        Dim dsLineaOperativa As New DsLineaOperativa
        ' The typed dataset holds one new row that carries the whole record sent to
        ' GuardarLineaOperativa.
        dsLineaOperativa.TblLineaOperativa.AddTblLineaOperativaRow(dsLineaOperativa.TblLineaOperativa.NewTblLineaOperativaRow())

        ' Normally this label holds "0" for a new line (see Page_Load), so the id passed is 0
        ' unless an existing line was loaded.
        If lblIdLineaOperativa.Text <> "" Then
            dsLineaOperativa.TblLineaOperativa(0).idLineaOperativa = lblIdLineaOperativa.Text
        Else
            dsLineaOperativa.TblLineaOperativa(0).idLineaOperativa = 0
        End If

        dsLineaOperativa.TblLineaOperativa(0).nombreLinea = txtNombre.Text
        dsLineaOperativa.TblLineaOperativa(0).descripcionLinea = txtDescripcion.Text
        dsLineaOperativa.TblLineaOperativa(0).idEmpresa = lblIdEmpresa.Text
        dsLineaOperativa.TblLineaOperativa(0).codigo = txtCodigo.Text
        dsLineaOperativa.TblLineaOperativa(0).idUsuario = IdUsuario

        Dim servicioRero As RERO.IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            servicioRero.GuardarLineaOperativa(dsLineaOperativa)
            ' On success the buttons switch so the user can only add another line or go back; the
            ' label ids stay unchanged.
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnAgregar.Visible = False
            btnAdicionarOtro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregar.Visible = True
            btnAdicionarOtro.Visible = False
        End Try
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtro.Click
        ' Omitting IdLineaOperativa makes the page reopen empty for a new line in the same
        ' company.
        Response.Redirect("EditarLineaOperativa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to whatever page was stored under "paginaVolver" in session.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarLineasOperativas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvDescripcionLinea_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcion.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcion.MaxLength)
        ' The resource text gets MaxLength in its placeholder; with MaxLength 200 the message
        ' reports 200 characters.
        cvDescripcion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDescripcion.MaxLength)
    End Sub

End Class
