Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.DocumentoAdjunto
Imports Com.Alvozo.LogicaNegocio.DatosPlantilla
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria

''' <summary>
''' Page for creating or editing one finding of compliance with a norm. On the first request it
''' reads its ids from the query string, shows the company, office or area, and chapter, and
''' prefills the texts when editing. It then copies those ids into labels so the postback handlers
''' can rebuild them and save the finding.
''' </summary>
Public Class EditarHallazgoCumplNorma
    Inherits BasePage

    ''' <summary>
    ''' These labels carry identifiers between requests. Page_Load and AgregarHallazgo read their
    ''' Text on postbacks, so the code relies on that Text surviving the round trip. An empty Text
    ''' means the value was never supplied.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblidHallazgoCumplimientoNorma As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdCapituloOficinaAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdOficinaAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdCapitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreE As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblDatosOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDatosCapitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDescripcionHallazgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDescripcion As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvDescripcion As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblDescripcionObligatoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDetalleHallazgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDetalle As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvDetalleHallazgo As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents cvDetalleHallazgo As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblMaximoCaracterDetalle As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnAceptar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAdicionarOtro As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

#Region "Parámetros"

    ''' <summary>
    ''' Each request gets a new page instance, so these integers start at 0 and Page_Load refills
    ''' them from the labels. idPlanAuditoria is assigned only on the first request, so
    ''' AgregarHallazgo reads the plan from lblIdPlanAuditoria instead.
    ''' </summary>
    Private idEmpresa, idHallazgoCumplimientoNorma, idCapituloOficinaAuditoria, idPlanAuditoria, idOficinaAuditoria, idCapitulo As Integer

#End Region

#Region "Eventos de la Página"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both start hidden on every request. A successful save in AgregarHallazgo turns
        ' btnAdicionarOtro back on, and a business error turns ucErroresLN back on, so messages
        ' from an earlier postback do not linger.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False
        If Not Me.IsPostBack Then
            ' The company id is optional. When present, it also loads the current audit plan,
            ' which fills lblIdPlanAuditoria as a side effect.
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                idEmpresa = CInt(Request("IdEmpresa"))
                idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
            End If
            ' With a finding id the page is in edit mode and the text boxes are prefilled. Without
            ' one, the save later sends id 0 to mean a new finding.
            If Not IsNothing(Request.Params("IdHallazgoCumplimientoNorma")) Then
                ConsultarHallazagoAuditoriaCumplNorma(CInt(Request.Params("IdHallazgoCumplimientoNorma")))
            End If
            ' This lookup fills lblIdCapitulo and lblIdOficinaAuditoria, which AgregarHallazgo
            ' converts with CInt. Without this parameter those labels stay empty and saving fails.
            If Not IsNothing(Request.Params("IdCapituloOficinaAuditoria")) Then
                idCapituloOficinaAuditoria = CInt(Request.Params("IdCapituloOficinaAuditoria"))
                ConsultarDatosOficinaAndCapitulo(idCapituloOficinaAuditoria)
            End If
            ' Raw query values are copied as they are. A missing parameter leaves an empty Text,
            ' which the checks below treat as not set.
            lblidHallazgoCumplimientoNorma.Text = Request.Params("IdHallazgoCumplimientoNorma")
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdCapituloOficinaAuditoria.Text = Request.Params("IdCapituloOficinaAuditoria")
        End If
        ' This runs on every request, including postbacks, so the integer fields are ready before
        ' click handlers such as btnVolver_Click run. CInt throws if a label holds non-numeric
        ' text.
        If lblidHallazgoCumplimientoNorma.Text <> "" Then
            idHallazgoCumplimientoNorma = CInt(lblidHallazgoCumplimientoNorma.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdCapitulo.Text <> "" Then
            idCapitulo = CInt(lblIdCapitulo.Text)
        End If
        If lblIdOficinaAuditoria.Text <> "" Then
            idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
        End If
        If lblIdCapituloOficinaAuditoria.Text <> "" Then
            idCapituloOficinaAuditoria = CInt(lblIdCapituloOficinaAuditoria.Text)
        End If
    End Sub


    ''' <summary>
    ''' Método para cargar el nombre de la empresa que se está auditando.
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa.</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim loConfiguracionEmpresa As IConfiguracionEmpresa
        Dim ldsEmpresa As DsEmpresa
        ' The company dataset is assumed to have at least one row. Indexing row 0 of an empty
        ' table throws.
        loConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ldsEmpresa = loConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreE.Text = ldsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    '''<summary>
    ''' Método que se usa para consultar el plan de auditoria actual.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa.</param>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)
        Dim loPlaneacionAuditoria As IPlaneacionAuditoria
        Dim ldsPlanAuditoria As DsPlanAuditoria
        loPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ldsPlanAuditoria = loPlaneacionAuditoria.CargarAuditoriaActual(idEmpresa, 1)
        lblIdPlanAuditoria.Text = ldsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria
        Return lblIdPlanAuditoria.Text
    End Function

    ''' <summary>
    ''' Resolves a chapter-office id into its chapter and office ids and stores them in the labels
    ''' used when saving. It also builds the two header captions.
    ''' </summary>
    Protected Sub ConsultarDatosOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer)
        Dim loAuditoriaSGR As IAuditoriaSGR
        Dim dsCapituloOficinaAuditoria As DsCapituloOficinaAuditoria
        loAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        dsCapituloOficinaAuditoria = loAuditoriaSGR.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)
        lblIdCapitulo.Text = dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idCapitulo
        lblIdOficinaAuditoria.Text = dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idOficinaAuditoria
        ' Offices created by a user are shown as "office caption: idOficina-nombreOficina". Others
        ' are shown by area name only. For example, idOficina 12 named "Norte" gives "<lblOficina
        ' text>: 12-Norte".
        If dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).creadaPorUsuario = True Then
            lblDatosOficina.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblOficina"))) & ": " & dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idOficina & "-" & dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).nombreOficina
        Else
            lblDatosOficina.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblArea"))) + ": " + dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).nombreArea
        End If
        lblDatosOficina.Visible = True
        lblDatosCapitulo.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCapitulo"))) & ": " & dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idCapitulo & "-" & dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).descripcionCapitulo
    End Sub

    ''' <summary>
    ''' Loads the stored finding into the two text boxes. It assumes the lookup returns at least one
    ''' row.
    ''' </summary>
    Private Sub ConsultarHallazagoAuditoriaCumplNorma(ByVal idHallazgoCumplimientoNorma As Integer)
        Dim loAuditoriaSGR As IAuditoriaSGR
        Dim ldsHallazgoCumplimientoNorma As DsHallazgoCumplimientoNorma
        loAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ldsHallazgoCumplimientoNorma = loAuditoriaSGR.ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma)
        txtDescripcion.Text = ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).descripcionHallazgo
        ' The detail column may be null. Reading a null column through the typed property would
        ' throw, so the null case is checked first and mapped to an empty string.
        If ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).IsdetalleHallazgoNull Then
            txtDetalle.Text = ""
        Else
            txtDetalle.Text = ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).detalleHallazgo
        End If
    End Sub

    Protected Sub cvDetalleHallazgo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleHallazgo.ServerValidate
        ' Valid only when the entered length is acceptable for txtDetalle.MaxLength. For example,
        ' with MaxLength 500, 501 characters is rejected by the rule in NumeroCaracteresEsValido.
        ' The message is filled with the limit on every validation, so it always shows the current
        ' MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalle.MaxLength)
        cvDetalleHallazgo.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), CObj(txtDetalle.MaxLength))
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Page.IsValid covers the required-field validators and cvDetalleHallazgo. Nothing is
        ' saved while any of them fails.
        If (Page.IsValid) Then
            AgregarHallazgo()
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row finding dataset from the labels and text boxes and passes it to the audit
    ''' service. On success it switches the buttons; on a business error it shows the error control
    ''' instead.
    ''' </summary>
    Private Sub AgregarHallazgo()
        Dim sesion As Sesion
        Dim idUsuario As Integer
        ' The user id comes from the session object stored under WebCambios.DATOS_SESION. If that
        ' entry is missing, reading IdUsuario throws.
        sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = sesion.IdUsuario
        Dim ldsHallazgoCumplimientoNorma As New DsHallazgoCumplimientoNorma
        ' An empty row is added first so every assignment below can address row 0.
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma.AddTblHallazgoCumplimientoNormaRow(ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma.NewTblHallazgoCumplimientoNormaRow())
        If lblidHallazgoCumplimientoNorma.Text <> "" Then
            ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma = CInt(lblidHallazgoCumplimientoNorma.Text)
        Else
            ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma = 0
        End If
        ' All three ids must be numeric label texts set on the first request. An empty label makes
        ' CInt throw before anything is sent to the service.
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idCapitulo = CInt(lblIdCapitulo.Text)
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).descripcionHallazgo = txtDescripcion.Text
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).detalleHallazgo = txtDetalle.Text
        ldsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNorma(0).idUsuario = idUsuario

        Dim loAuditoriaSGR As IAuditoriaSGR
        loAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            ' This runs on the dataset before the save, so whatever it fills is included in what
            ' GuardarHallazgoAuditoriaCumplimientoNormas receives.
            WebCambios.LlenarDatosAuditoria(ldsHallazgoCumplimientoNorma)
            loAuditoriaSGR.GuardarHallazgoAuditoriaCumplimientoNormas(ldsHallazgoCumplimientoNorma)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' Hiding Aceptar and Cancelar after a save stops the same row from being sent twice.
            ' Volver and Adicionar otro remain as the ways forward.
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAceptar.Visible = False
        Catch excepcionNegocio As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionNegocio)
        End Try

    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Reopens this page without IdHallazgoCumplimientoNorma, so the form starts blank for a
        ' new finding under the same company and chapter-office.
        Response.Redirect("EditarHallazgoCumplNorma.aspx?IdEmpresa=" & idEmpresa.ToString() & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria.ToString())
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL is stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes to the findings list for the same company and chapter-office, using the integers
        ' rebuilt from the labels in Page_Load.
        Response.Redirect("ListarHallazgosCumplNormas.aspx?IdEmpresa=" & idEmpresa.ToString() & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria.ToString())
    End Sub

#End Region
End Class
