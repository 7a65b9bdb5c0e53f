Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

''' <summary>
''' Edits a compliance-control audit finding, or creates one, for a company's active audit plan and
''' a threat study. On the first request the ids come from the query string, and the finding's
''' current text is loaded when an id is given. The ids are then kept in labels so they survive
''' postbacks. Page_Load copies them back into the integer fields on every request, and the save and
''' navigation handlers read them from there or from the labels. Saving builds a one-row dataset,
''' passes it to the audit service, and then swaps the visible buttons so the user can add another
''' finding or go back.
''' </summary>
Public Class EditarHallazgoAuditoriaSGR
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblidHallazgoCumplimientoControl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioAmenazaAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreE As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDescripcionHallazgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDescripcion As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvDescripcion As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblDescripcionObligatoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDetalleHallazgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDetalle As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvDetalleObjetivo As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents cvDetalleHallazgo As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblMaximoCaracterDetalle As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnAceptar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAdicionarOtro As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields reset to 0 on each request and are refilled from the labels at the end of
    ''' Page_Load, so the redirect handlers see the values from the first load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idHallazgoCumplimientoControl As Integer
    Dim idEstudioAmenazaAuditoria As Integer
    Dim idPlanAuditoria As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every load and shown only after a successful save, so "add another" is offered
        ' only for the request that saved.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False
        ' Query parameters are read only on the first request; postbacks rely on the label texts
        ' kept by the page instead.
        If (Not IsPostBack) Then
            If (Not IsNothing(Request.Params("IdEmpresa"))) Then
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                idEmpresa = CInt(Request("IdEmpresa"))
                ' consultarAuditoriaActual also writes the plan id into lblIdPlanAuditoria, which
                ' is what later postbacks and AgregarHallazgo read.
                idPlanAuditoria = CInt(consultarAuditoriaActual(idEmpresa))
            End If

            If (Not IsNothing(Request.Params("IdHallazgoCumplimientoControl"))) Then
                ConsultarHallazagoAuditoria(CInt(Request.Params("IdHallazgoCumplimientoControl")))
            End If

            If (Not IsNothing(Request.Params("IdEstudioAmenazaAuditoria"))) Then
                idEstudioAmenazaAuditoria = CInt(Request.Params("IdEstudioAmenazaAuditoria"))
            End If

            ' A missing parameter leaves the label empty, which the checks below and
            ' AgregarHallazgo use to tell a new finding from an existing one.
            lblidHallazgoCumplimientoControl.Text = Request.Params("IdHallazgoCumplimientoControl")
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudioAmenazaAuditoria.Text = Request.Params("IdEstudioAmenazaAuditoria")

        End If

        ' Runs on every request, so the fields hold the same ids on postbacks as on the first
        ' load; an empty label leaves the field at 0.
        If (lblidHallazgoCumplimientoControl.Text <> "") Then
            idHallazgoCumplimientoControl = CInt(lblidHallazgoCumplimientoControl.Text)
        End If

        If (lblIdEmpresa.Text <> "") Then 'capturando la empresa
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If (lblIdPlanAuditoria.Text <> "") Then 'capturando el id plan da auditoria si existe
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

        If (lblIdEstudioAmenazaAuditoria.Text <> "") Then 'capturando la amenaza
            idEstudioAmenazaAuditoria = CInt(lblIdEstudioAmenazaAuditoria.Text)
        End If
    End Sub

    ''' <summary>
    ''' Metodo que carga el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row of the returned company dataset as the company shown on the page.
        lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Servicio que consulta los datos generales de la auditoria activa
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <remarks></remarks>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)
        Dim servicioPlaneacion As IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)
        Dim dsPlaneacion As DsPlanAuditoria = servicioPlaneacion.CargarAuditoriaActual(idEmpresa, 1)
        lblIdPlanAuditoria.Text = dsPlaneacion.TblPlanAuditoria(0).idPlanAuditoria
        Return lblIdPlanAuditoria.Text
    End Function

    ''' <summary>
    ''' Fills the form from the first row returned for the given finding id, so editing starts from
    ''' the saved text.
    ''' </summary>
    Private Sub ConsultarHallazagoAuditoria(ByVal idHallazgoCumplimientoControl As Integer)
        Dim servicioAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsHallazgoCumplimientoControl As DsHallazgoCumplimientoControl = servicioAuditoriaSGR.ConsultarHallazgoAuditoriaCumplimientoControlPorId(idHallazgoCumplimientoControl)

        txtDescripcion.Text = dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).descripcionHallazgo

        ' A null detail column is turned into an empty box, because reading the typed column
        ' directly while it holds DBNull throws.
        If (dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).IsdetalleHallazgoNull() = True) Then
            txtDetalle.Text = ""
        Else
            txtDetalle.Text = dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).detalleHallazgo
        End If
    End Sub

    'Validacion
    Protected Sub cvDetalleHallazgo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleHallazgo.ServerValidate
        ' The submitted detail text is checked against the text box's MaxLength, and the error
        ' message is built with that same limit so the two always match.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalle.MaxLength)
        cvDetalleHallazgo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalle.MaxLength)
    End Sub

#Region "Botones"

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The finding is saved only when every validator passed, including the server-side length
        ' check above.
        If Page.IsValid Then
            AgregarHallazgo()

        End If
    End Sub

    ''' <summary>
    ''' Builds a single new row from the labels and text boxes, stamps the session user, and hands
    ''' the dataset to the audit service to save.
    ''' </summary>
    Private Sub AgregarHallazgo()
        Dim idUsuario As Integer
        Dim datosSesion As Sesion
        datosSesion = Session(WebCambios.DATOS_SESION)
        idUsuario = datosSesion.IdUsuario

        Dim dsHallazgoCumplimientoControl As New DsHallazgoCumplimientoControl
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl.AddTblHallazgoCumplimientoControlRow(dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl.NewTblHallazgoCumplimientoControlRow)

        ' With ?IdEmpresa=5&IdEstudioAmenazaAuditoria=9 and no finding id, the label is empty and
        ' the row is sent with id 0; with a finding id of 12, the row carries 12.
        If (lblidHallazgoCumplimientoControl.Text <> "") Then 'idIdentificacionNecesidades tiene un valor
            dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl = CInt(lblidHallazgoCumplimientoControl.Text)
        Else
            dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl = 0
        End If

        ' The threat-study and plan ids come from the labels filled on the first load, not from
        ' the integer fields.
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).idEstudioAmenazaAuditoria = CInt(lblIdEstudioAmenazaAuditoria.Text)
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).descripcionHallazgo = txtDescripcion.Text
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).detalleHallazgo = txtDetalle.Text
        dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl(0).idUsuario = idUsuario

        Dim ServicioAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)

        Try
            ' Audit data is filled into the dataset before the save call, so the service receives
            ' the row with those values already set.
            WebCambios.LlenarDatosAuditoria(dsHallazgoCumplimientoControl)
            ServicioAuditoriaSGR.GuardarHallazgoAuditoriaCumplimientoControles(dsHallazgoCumplimientoControl)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save the accept and cancel buttons are replaced by back and
            ' add-another, so the same form cannot be submitted again from this view.
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAceptar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Reopens this page without a finding id, which gives an empty form for the same company
        ' and threat study.
        Response.Redirect("EditarHallazgoAuditoriaSGR.aspx" & "?IdEmpresa=" & idEmpresa & _
                          "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever address another page stored in the session under "paginaVolver".
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes to the findings list, carrying the company and threat-study ids restored in
        ' Page_Load.
        Response.Redirect("ListarHallazgosSGR.aspx" & "?IdEmpresa=" & idEmpresa & _
                          "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria)
    End Sub


#End Region
End Class
