Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

''' <summary>
''' Page for creating or editing one area type of a company; the ids arrive in the query string on
''' first load and are then kept in hidden labels.
''' </summary>
Public Class EditarTipoDeArea
    Inherits BasePage

    ''' <summary>
    ''' Rebuilt on every request from the label text in Page_Load, because instance fields do not
    ''' survive between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoArea As Integer

    ''' <summary>
    ''' The success-only buttons are hidden on every request, and AgregarTipoArea makes them visible
    ''' again only after a save succeeds.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False
        btnModificar.Visible = False

        ' Query-string values are read on the first request only; CInt throws if a value is not
        ' numeric.
        If Not IsPostBack Then
            If (Not IsNothing(Request.Params("IdEmpresa"))) Then
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If (Not IsNothing(Request.Params("IdTipoArea"))) Then
                CargarTipoArea(CInt(Request.Params("IdTipoArea")))
                lblIdTipoArea.Text = Request.Params("IdTipoArea")
            End If
        End If

        ' Runs after the first-load block, so on postbacks the click handlers still get the ids
        ' from the labels.
        If (lblIdTipoArea.Text <> "") Then
            idTipoArea = CInt(lblIdTipoArea.Text)
        End If

        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim Auxconfig As Configuracion.IConfiguracionEmpresa
        Auxconfig = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsE As DsEmpresa
        dsE = Auxconfig.CargarEmpresa(IdEmpresa)
        lblNombreE.Text = dsE.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Assumes the query returns at least one row; TblTipoArea(0) throws on an empty table.
    ''' </summary>
    Private Sub CargarTipoArea(ByVal idTipoArea As Integer)
        Dim procesoNegocio As IPlanContinuidadNegocio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), IPlanContinuidadNegocio)
        Dim varTipoArea As DsTipoArea = procesoNegocio.ConsultarTipoDeAreaPorId(idTipoArea)

        txtTipoArea.Text = varTipoArea.TblTipoArea(0).descripcionTipoArea

        ' The detail column is nullable, and reading the typed property of a null column would
        ' throw, so null is shown as an empty text box.
        If varTipoArea.TblTipoArea(0).IsdetalleTipoAreaNull Then
            txtDetalleTipoArea.Text = ""
        End If

        If Not varTipoArea.TblTipoArea(0).IsdetalleTipoAreaNull Then
            txtDetalleTipoArea.Text = varTipoArea.TblTipoArea(0).detalleTipoArea
        End If
    End Sub

    ''' <summary>
    ''' Checks the length on the server against the text box limit; for example, with MaxLength 200
    ''' a 201-character value fails, and 200 is formatted into the resource message.
    ''' </summary>
    Protected Sub cvDetalleTipoArea_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleTipoArea.ServerValidate
        Dim TotalEnviados = args.Value.Length
        If (TotalEnviados > Me.txtDetalleTipoArea.MaxLength) Then
            args.IsValid = False
            cvDetalleTipoArea.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleTipoArea.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        If (Page.IsValid) Then
            AgregarTipoArea()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form; idTipoArea is 0 when the page was opened without
    ''' one.
    ''' </summary>
    Protected Sub AgregarTipoArea()
        Dim tipoAreaDs As New DsTipoArea
        Dim tipoArea = tipoAreaDs.TblTipoArea.NewTblTipoAreaRow
        tipoAreaDs.TblTipoArea.AddTblTipoAreaRow(tipoArea)

        If (lblIdTipoArea.Text <> "") Then
            tipoAreaDs.TblTipoArea(0).idTipoArea = CInt(lblIdTipoArea.Text)
        Else
            tipoAreaDs.TblTipoArea(0).idTipoArea = 0
        End If

        ' Throws if the page was opened without IdEmpresa, since the label is then empty.
        tipoAreaDs.TblTipoArea(0).idEmpresa = CInt(lblIdEmpresa.Text)
        tipoAreaDs.TblTipoArea(0).descripcionTipoArea = txtTipoArea.Text
        tipoAreaDs.TblTipoArea(0).detalleTipoArea = txtDetalleTipoArea.Text

        Dim procesoNegocio As IPlanContinuidadNegocio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), IPlanContinuidadNegocio)

        Try
            ' Audit data is filled into the dataset before it is handed to the save.
            WebCambios.LlenarDatosAuditoria(tipoAreaDs)
            ' The returned id is stored so that a second save, or Modificar, refers to the saved
            ' record.
            lblIdTipoArea.Text = CStr(procesoNegocio.GuardarTipoArea(tipoAreaDs))
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")), New Object() {})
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

    ''' <summary>
    ''' Reopens the page with the saved id, so the first-load path reloads the record from storage.
    ''' </summary>
    Protected Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Response.Redirect("EditarTipoDeArea.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdTipoArea=" & lblIdTipoArea.Text)
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtro.Click
        Response.Redirect("EditarTipoDeArea.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' The target page comes from the session value paginaVolver.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarTiposDeArea.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
End Class
