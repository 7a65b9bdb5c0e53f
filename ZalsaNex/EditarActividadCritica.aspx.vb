Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class EditarActividadCritica
    Inherits BasePage

    ''' <summary>
    ''' Company id used to build the redirect URLs below; Page_Load refills it from lblIdEmpresa on
    ''' every request, because page fields are lost between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idActividadCritica As Integer

    ''' <summary>
    ''' Buttons that only make sense after a save start hidden on every request, and
    ''' AgregarActividadCritica shows them on success. On the first load the query-string ids load
    ''' the company name and the activity, and are kept in labels so their text comes back through
    ''' view state on postbacks. The label text is converted to Integer implicitly, so a non-numeric
    ''' id throws.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False
        btnModificar.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            If Not IsNothing(Request.Params("IdActividadCritica")) Then
                CargarActividadCritica(Request.Params("IdActividadCritica"))
                lblIdActividadCritica.Text = Request.Params("IdActividadCritica")
            End If
        End If

        ' This runs on postbacks too, so the click handlers see the ids restored from the labels.
        If lblIdActividadCritica.Text <> "" Then
            Me.idActividadCritica = lblIdActividadCritica.Text
        End If

        If lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = lblIdEmpresa.Text
        End If
    End Sub

    ''' <summary>
    ''' Only the first returned row is read; an empty table makes the row-0 access throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim ceNegocio As IConfiguracionEmpresa
        Dim datosEmpresa As DsEmpresa
        ceNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        datosEmpresa = ceNegocio.CargarEmpresa(idEmpresaConsulta)
        lblNombreE.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Prefills both text boxes from the first row returned for the id, which puts the page in edit
    ''' mode.
    ''' </summary>
    Private Sub CargarActividadCritica(ByVal idActividadCritica As Integer)
        Dim datosActividad As DsActividadCritica
        Dim neActividad As IPlanContinuidadNegocio
        neActividad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        datosActividad = neActividad.ConsultarActividadCriticaPorId(idActividadCritica)
        txtActividad.Text = datosActividad.TblActividadCritica(0).descripcionActividad
        txtDetalleActividad.Text = datosActividad.TblActividadCritica(0).detalleActividad
    End Sub

    ''' <summary>
    ''' Server-side length check on the detail text against the box's MaxLength. The message is
    ''' rebuilt from the "lblMaximoCaracter" resource with that limit filled in.
    ''' </summary>
    Protected Sub cvDetalleActividad_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleActividad.ServerValidate
        args.IsValid = ZalsaNex.WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleActividad.MaxLength)
        cvDetalleActividad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleActividad.MaxLength)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Page.IsValid Then AgregarActividadCritica()
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form and saves it. The id is 0 when the label is empty,
    ''' otherwise the existing activity's id. If ExceptionLogicaNegocio is caught, the errors are
    ''' shown and the buttons keep the state Page_Load gave them.
    ''' </summary>
    Protected Sub AgregarActividadCritica()
        Dim datosActividad As DsActividadCritica
        Dim infoSesion As Sesion
        Dim neActividad As IPlanContinuidadNegocio
        Dim idUsario As Integer

        ' The session object must exist; if it is missing, reading IdUsuario throws.
        infoSesion = Session(WebCambios.DATOS_SESION)
        idUsario = infoSesion.IdUsuario
        datosActividad = New DsActividadCritica
        ' The row must be added first so that index 0 below refers to it.
        datosActividad.TblActividadCritica.AddTblActividadCriticaRow(datosActividad.TblActividadCritica.NewTblActividadCriticaRow())
        If lblIdActividadCritica.Text <> "" Then
            datosActividad.TblActividadCritica(0).idActividadCritica = lblIdActividadCritica.Text
        Else
            datosActividad.TblActividadCritica(0).idActividadCritica = 0
        End If
        datosActividad.TblActividadCritica(0).idEmpresa = lblIdEmpresa.Text
        datosActividad.TblActividadCritica(0).descripcionActividad = txtActividad.Text
        datosActividad.TblActividadCritica(0).detalleActividad = txtDetalleActividad.Text
        datosActividad.TblActividadCritica(0).idUsuario = idUsario
        neActividad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Try
            WebCambios.LlenarDatosAuditoria(datosActividad)
            ' The id returned by the save replaces the label text, so Modificar afterwards targets
            ' the stored record.
            lblIdActividadCritica.Text = neActividad.GuardarActividadCritica(datosActividad)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAceptar.Visible = False
            btnModificar.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Reloads this page in edit mode for the record just saved.
        Response.Redirect("EditarActividadCritica.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdActividadCritica=" + lblIdActividadCritica.Text)
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Omits the activity id, so the next save goes out with id 0.
        Response.Redirect("EditarActividadCritica.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the page address kept in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the activity list of the same company.
        Response.Redirect("ListarActividadesCriticas.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub
End Class
