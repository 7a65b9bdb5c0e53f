' Creates one vulnerability record for a company and an operational event. On first load the page
' reads the two ids from the request, shows the company name and keeps both ids in labels. Every
' request then copies those labels back into the private fields, which are rebuilt on each
' request. The Agregar button builds a one-row dataset and passes it to the Rero service. On
' success the page shows a message and offers only the Volver button; on a business error it lists
' the errors.
Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class EditarVulnerabilidadRERO
    Inherits BasePage

    ''' <summary>
    ''' These start at zero on each request. Page_Load refills them from the labels, so any handler
    ''' that runs after it can read them.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Private idAmenaza As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = idEmpresa
            End If

            If Not IsNothing(Request("IdEVentoOperativo")) Then
                idEventoOperativo = CInt(Request("IdEVentoOperativo"))
                lblIdEventoOperativo.Text = idEventoOperativo
            End If
        End If

        ' This runs on postbacks too, because the labels carry the ids between requests.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaCargar As Integer)

        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicio.CargarEmpresa(idEmpresaCargar)

        ' The name comes from the first row of the company table that the service returns.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub cvDetalleVulnerabilidad_ServerValidate(ByVal source As Object, ByVal args As ServerValidateEventArgs) Handles cvDetalleVulnerabilidad.ServerValidate
        ' The value is valid while its length fits the textbox's MaxLength. The error text is
        ' filled in with that maximum.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length(), txtDetalleVulnerabilidad.MaxLength())
        Me.cvDetalleVulnerabilidad.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleVulnerabilidad.MaxLength)
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        If Page.IsValid Then
            AgregarVulnerabilidad()
        End If
    End Sub

    Private Sub AgregarVulnerabilidad()

        Dim dsVulnerabilidad = New DsVulnerabilidad

        ' The new row is added first so that index 0 refers to it in the assignments below.
        dsVulnerabilidad.TblVulnerabilidad.AddTblVulnerabilidadRow(dsVulnerabilidad.TblVulnerabilidad.NewTblVulnerabilidadRow())
        dsVulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad = 0
        dsVulnerabilidad.TblVulnerabilidad(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsVulnerabilidad.TblVulnerabilidad(0).descripcionVulnerabilidad = txtDescripcionVulnerabilidad.Text
        dsVulnerabilidad.TblVulnerabilidad(0).detalleVulnerabilidad = txtDetalleVulnerabilidad.Text
        dsVulnerabilidad.TblVulnerabilidad(0).codigo = txtCodigo.Text
        dsVulnerabilidad.TblVulnerabilidad(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)

        Dim servicio As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Try
            servicio.GuardarVulnerabilidadRero(dsVulnerabilidad)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            ' Hiding Agregar and Cancelar stops the same data from being saved twice. Volver
            ' becomes the only way forward.
            btnAgregar.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            ' Agregar is shown again so the user can correct the input and retry.
            btnAgregar.Visible = True
        End Try

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEventoOperativo here is the value that Page_Load restored from its label.
        Response.Redirect("SeleccionVulnerabilidadesAsociadasAEvento.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub
End Class
