Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Public Class EditarObjetivoAuditoria
    Inherits BasePage

    ''' <summary>
    ''' These four values are rebuilt on every request from the hidden labels, which keep their text
    ''' across postbacks in view state. Instance fields alone would be lost between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private idObjetivoAuditoria As Integer
    Private opcion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These buttons are hidden on every load. Only a successful save in
        ' AgregarObjetivoAuditoria shows them again, so any later postback hides them once more.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False
        btnModificar.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            ' When an objective id is given, the company comes from the stored objective.
            ' CargarObjetivoAuditoria overwrites lblIdEmpresa, so it wins over any IdEmpresa query
            ' value set above, and the company name is loaded again for that company.
            If Not IsNothing(Request.Params("IdObjetivoAuditoria")) Then
                idEmpresa = CargarObjetivoAuditoria(Request.Params("IdObjetivoAuditoria"))
                CargarNombreEmpresa(idEmpresa)
                lblIdObjetivoAuditoria.Text = Request.Params("IdObjetivoAuditoria")
            End If
            If Not IsNothing(Request.Params("IdPlanAuditoria")) Then
                lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")
            End If

            If Not IsNothing(Request.Params("Opcion")) Then
                lblOpcion.Text = Request("Opcion")
            End If
        End If
        ' The label text is converted to Integer implicitly, so text that is not numeric throws
        ' here.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdObjetivoAuditoria.Text <> "" Then
            idObjetivoAuditoria = lblIdObjetivoAuditoria.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

        If lblOpcion.Text <> "" Then
            opcion = lblOpcion.Text
        End If

        ' Opcion selects which route and step captions are shown. Any other value leaves both
        ' labels as they are, including 0 when no Opcion was ever supplied.
        If opcion = 1 Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarObjetivosSGR"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaSGR"))
        ElseIf opcion = 2 Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarObjetivosRERO"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaRERO"))
        ElseIf opcion = 3 Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarObjetivosBCP"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaBCP"))
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of the returned dataset, so an unknown company code gives an empty
    ''' table and an index error.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = configuracionEmpresa.CargarEmpresa(codEmpresa)
        lblNombreE.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fills both text boxes and lblIdEmpresa from the first row of the stored objective. It has no
    ''' declared return type, so it returns the company id as an Object holding the label's string,
    ''' and the caller converts that to Integer.
    ''' </summary>
    Private Function CargarObjetivoAuditoria(ByVal idObjetivoAuditoria As Integer)
        Dim planeacionAuditoria As IPlaneacionAuditoria
        planeacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim objetivoAud As DsObjetivoAuditoria
        objetivoAud = planeacionAuditoria.ConsultarObjetivoAuditoriaPorId(idObjetivoAuditoria)
        txtObjetivo.Text = objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud
        txtDetalleObjetivo.Text = objetivoAud.TblObjetivoAuditoria(0).detalleObjetivoAud
        lblIdEmpresa.Text = objetivoAud.TblObjetivoAuditoria(0).idEmpresa
        Return lblIdEmpresa.Text
    End Function

    Protected Sub cvDetalleObjetivo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleObjetivo.ServerValidate
        ' Valid when the entered length fits the text box MaxLength. The error text is rebuilt on
        ' every validation with that limit, whether or not the check fails.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleObjetivo.MaxLength)
        Me.cvDetalleObjetivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleObjetivo.MaxLength)

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If (Page.IsValid) Then
            AgregarObjetivoAuditoria()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form. The row takes the objective id from the label, or 0
    ''' when the page was opened without one.
    ''' </summary>
    Protected Sub AgregarObjetivoAuditoria()
        Dim objetivoAud As DsObjetivoAuditoria
        objetivoAud = New DsObjetivoAuditoria
        objetivoAud.TblObjetivoAuditoria.AddTblObjetivoAuditoriaRow(objetivoAud.TblObjetivoAuditoria.NewTblObjetivoAuditoriaRow())
        If lblIdObjetivoAuditoria.Text <> "" Then
            objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria = lblIdObjetivoAuditoria.Text
        Else
            objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria = 0
        End If
        objetivoAud.TblObjetivoAuditoria(0).idEmpresa = lblIdEmpresa.Text
        objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud = txtObjetivo.Text
        objetivoAud.TblObjetivoAuditoria(0).detalleObjetivoAud = txtDetalleObjetivo.Text

        Dim planeacionAuditoria As IPlaneacionAuditoria
        planeacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)

        Try
            ' The id returned by the save is written back to the label, so Modificar and any later
            ' save use it. On success, Aceptar and Cancelar are swapped for Volver, AdicionarOtro
            ' and Modificar.
            lblIdObjetivoAuditoria.Text = planeacionAuditoria.GuardarObjetivoAuditoria(objetivoAud)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAceptar.Visible = False
            btnModificar.Visible = True
        Catch excepcionLogicaNegocio As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLogicaNegocio)
        End Try
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Reloads the page with the saved objective id and no IdEmpresa, so the company is taken
        ' from the stored objective.
        Response.Redirect("EditarObjetivoAuditoria.aspx?IdPlanAuditoria=" & idPlanAuditoria & _
                          "&IdObjetivoAuditoria=" & lblIdObjetivoAuditoria.Text & _
                          "&Opcion=" & opcion)
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Reloads without an objective id, so the form starts empty. The next save then sends 0 as
        ' the id for the same company, plan and Opcion.
        Response.Redirect("EditarObjetivoAuditoria.aspx?IdEmpresa=" & idEmpresa & _
                          "&IdPlanAuditoria=" & idPlanAuditoria & _
                          "&Opcion=" & opcion)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target is whatever URL an earlier page stored in Session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the objectives list, keeping the same company, plan and Opcion.
        Response.Redirect("ListarObjetivosAuditoria.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub
End Class
