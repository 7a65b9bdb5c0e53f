Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RoleFuncionEmpresa
Imports Com.Alvozo.LogicaNegocio.AuditoriasEfectuadas.AuditoriasEfectuadas
Imports Com.Alvozo.LogicaNegocio.AuditoriasPrevistas.AuditoriasPrevistas
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria


''' <summary>
''' ASP.NET page for adding or editing a reason attached to a treatment action. On the first load,
''' ids from the query string are used to load the existing reason, the action's description, the
''' company name and the current audit plan, and are then written into labels. On every request,
''' including postbacks, the ids are read back from those labels into the page fields, so later
''' handlers depend on Page_Load having run first. Saving builds a one-row dataset for the
''' stage-four risk service and switches the visible buttons. Navigation redirects pass the same ids
''' back in the query string.
''' </summary>
Public Class EditarMotivoEstadoAccionCumplControles
    Inherits BasePage

    ''' <summary>
    ''' These fields are lost between requests and are restored from the labels at the end of
    ''' Page_Load on each request.
    ''' </summary>
    Dim idPlanAuditoria As Integer
    Dim idEstadoAccion As Integer
    Dim idAccionTratamiento As Integer
    Dim idMotivoEstadoRecomendacion As Integer
    Dim idEmpresa As Integer

    '''<summary>
    '''Page_Load, cuando la página es cargada:
    '''Si es una página nueva, cargar el motivo, la acción de tratamiento y la empresa recibidos.
    '''En todos los casos, recuperar los identificadores guardados en las etiquetas.
    '''</summary>
    '''<remarks>
    '''   Fecha de Creación: 30 de Marzo de 2009
    '''</remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request so errors from a previous save do not persist; AgregarMotivo
        ' shows it again only when a save fails.
        ucErroresLN.Visible = False

        If (Not IsPostBack) Then

            ' Editing case: CargarMotivo fills the text box and the selected flag, loads the
            ' action, and returns the action id stored with the reason.
            If (Not IsNothing(Request.Params("IdMotivoEstadoRecomendacion"))) Then
                idMotivoEstadoRecomendacion = CType(Request.Params("IdMotivoEstadoRecomendacion"), Integer)
                idAccionTratamiento = CargarMotivo(idMotivoEstadoRecomendacion)
            End If

            ' If an action id is also passed, it overrides the one taken from the reason and the
            ' description is reloaded; a non-numeric value makes CType throw.
            If (Not IsNothing(Request("IdAccionTratamiento"))) Then
                idAccionTratamiento = CType(Request("IdAccionTratamiento"), Integer)
                CargarAccionTratamiento(idAccionTratamiento)
            End If

            If (Not IsNothing(Request.Params("IdEmpresa"))) Then
                idEmpresa = CType(Request.Params("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
                ' consultarAuditoriaActual returns the plan id as label text, so it is converted
                ' to Integer here.
                idPlanAuditoria = CType(consultarAuditoriaActual(idEmpresa), Integer)

            End If

            If (Not IsNothing(Request("IdEstadoAccion"))) Then
                idEstadoAccion = CType(Request("IdEstadoAccion"), Integer)
            End If


            ' Parameters that are missing leave their field at 0, so the label holds "0" rather
            ' than being empty. AgregarMotivo relies on this to tell a new reason from an existing
            ' one.
            lblIdEmpresa.Text = idEmpresa
            lblIdAccionTratamiento.Text = idAccionTratamiento
            lblIdMotivoEstadoRecomendacion.Text = idMotivoEstadoRecomendacion
            lblIdEstadoAccion.Text = idEstadoAccion

        End If
        ' The empty-text guards avoid converting "" to Integer. After the first load the labels
        ' hold the values written above.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If Not lblIdAccionTratamiento.Text = "" Then
            idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
        End If

        If Not lblIdMotivoEstadoRecomendacion.Text = "" Then
            idMotivoEstadoRecomendacion = CType(lblIdMotivoEstadoRecomendacion.Text, Integer)
        End If

        If Not lblIdEstadoAccion.Text = "" Then
            idEstadoAccion = CType(lblIdEstadoAccion.Text, Integer)
        End If

    End Sub ' Page_Load

#Region "PROCESOS"

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim srvConfEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmp As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmp = srvConfEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row, so the company must exist.
        lblNombreEmpresa.Text = dsEmp.tblEmpresa(0).nombreEmpresa
    End Sub

    '''<summary>
    '''  Obtiene el identificador del plan de auditoria, se necesita para mostrar los datos del control
    '''</summary>
    '''<remarks>
    '''   Fecha de Creación: 04-Enero-2011
    '''</remarks>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)
        Dim dsPlanAuditoria As DsPlanAuditoria
        Dim srvPlanAuditoria As IPlaneacionAuditoria = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        ' Asks the planning service for the company's current audit plan.
        dsPlanAuditoria = srvPlanAuditoria.CargarAuditoriaActual(idEmpresa, 1)

        ' The label is only overwritten when a plan row comes back. Otherwise its earlier text is
        ' returned unchanged.
        If dsPlanAuditoria.TblPlanAuditoria.Count > 0 Then
            lblIdPlanAuditoria.Text = dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria
        End If
        ' The function has no declared return type, so it returns the label text as Object.
        consultarAuditoriaActual = lblIdPlanAuditoria.Text
    End Function

    '''<summary>
    '''  Metodo que se encarga de consultar un motivo
    '''</summary>
    '''<remarks>
    '''   Fecha de Creación: 04-Enero-2011
    '''</remarks>
    Private Function CargarMotivo(ByVal idMotivoEstadoRecomendacion As Integer) As Integer
        Dim dsMotEstadoRec As DsMotivoEstadoRecomendacion

        Dim srvMotEstadoRecEtapa4 As ISistemaGestionRiesgosEtapaCuatro = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dsMotEstadoRec = srvMotEstadoRecEtapa4.CargarMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
        ' Reads the first row only. The selected flag is kept in a label so AgregarMotivo can send
        ' it back unchanged when the reason is saved again.
        txtDescripcionMotivo.Text = dsMotEstadoRec.TbMotivoEstadoRecomendacion(0).motivo
        lblIdAccionTratamiento.Text = dsMotEstadoRec.TbMotivoEstadoRecomendacion(0).idAccionTratamiento
        lblSeleccionado.Text = dsMotEstadoRec.TbMotivoEstadoRecomendacion(0).seleccionado
        ' Loads the action through the id just stored in the label, and the same value is returned
        ' to Page_Load.
        CargarAccionTratamiento(CType(lblIdAccionTratamiento.Text, Integer))
        Return CType(lblIdAccionTratamiento.Text, Integer)

    End Function

    '''<summary>
    '''  Metodo que se encarga de consultar la acción de tratamiento
    '''</summary>
    '''<remarks>
    '''   Fecha de Creación: 04-Enero-2011
    '''</remarks>
    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim dsAccTra As DsAccionTratamiento

        Dim srvAccTraEtapa4 As ISistemaGestionRiesgosEtapaCuatro = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dsAccTra = srvAccTraEtapa4.CargarAccionTratamiento(idAccionTratamiento)
        ' Builds the heading from the resource text and the id. For id 7 this gives the resource
        ' text followed by " 7: ".
        lblAccionTratamiento.Text = GetGlobalResourceObject("Idioma", "lblAccionMejoramiento") & " " & idAccionTratamiento & ": "
        lblDescripcionAccionTratamiento.Text = dsAccTra.TblAccionTratamiento(0).descripcionAccion
    End Sub


    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMotivo.Click
        ' The save runs only when all validators on the page pass.
        If Page.IsValid Then
            AgregarMotivo()
        End If
    End Sub

    '''<summary>
    '''Fecha creación: 07-Enero-2010
    '''Se encarga de guardar un motivo
    '''</summary>
    Private Sub AgregarMotivo()
        Dim dsMotivoEstadoAccionCumplimiento As New DsMotivoEstadoRecomendacion

        ' The dataset starts with a single empty row, and index 0 is filled in below.
        dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion.AddTbMotivoEstadoRecomendacionRow((dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion.NewTbMotivoEstadoRecomendacionRow))

        ' The label text is converted to Double and then tested as a Boolean, so any non-zero id
        ' counts as True. For example, "12" saves reason 12 with its stored selected flag, while
        ' "0" saves with id 0 and selected False.
        If (CType(lblIdMotivoEstadoRecomendacion.Text, Double)) Then
            dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion = CType(lblIdMotivoEstadoRecomendacion.Text, Integer)
            dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).seleccionado = CType(lblSeleccionado.Text, Boolean)
        Else
            dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion = 0
            dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).seleccionado = False
        End If

        ' The action id comes from the label because the field may have been restored from it on
        ' this postback.
        dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).idAccionTratamiento = CType(lblIdAccionTratamiento.Text, Integer)
        dsMotivoEstadoAccionCumplimiento.TbMotivoEstadoRecomendacion(0).motivo = txtDescripcionMotivo.Text

        Dim srvSistemaGestionRiesgosEC As ISistemaGestionRiesgosEtapaCuatro = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)

        ' Only ExceptionLogicaNegocio is handled here, and any other exception propagates.
        Try
            'Guarda en base de datos.

            srvSistemaGestionRiesgosEC.GuardarMotivoEstadoRecomendacion(dsMotivoEstadoAccionCumplimiento)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, the save and cancel buttons are hidden and the add-another
            ' and back buttons are shown, so the same row is not submitted again from this view.
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ' Shows the business errors and keeps the save button available so the user can
            ' correct the input and retry.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False
        End Try

    End Sub ' AgregarMotivo

    '''<summary>
    '''Metodo de invocación que permite adicionar un nuevo motivo para la misma Accion de Tratamiento
    '''</summary>
    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' Reloads the page without IdMotivoEstadoRecomendacion, so the motive label becomes "0"
        ' and the next save creates a new reason for the same action.
        Response.Redirect("EditarMotivoEstadoAccionCumplControles.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEmpresa=" & idEmpresa & "&IdEstadoAccion=" & idEstadoAccion)
    End Sub


    '''<summary>
    '''Metodo en caso de no querer agregar un motivo, redirecciona
    '''a la pagina anterior
    '''</summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Redirects to the URL stored in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub


    '''<summary>
    '''Metodo que regresa a la lista de motivos de la acción
    '''</summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the reason list for the same action, company and state, using the ids
        ' restored in Page_Load.
        Response.Redirect("SelMotivoEstadoAccionCumplControles.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEmpresa=" & idEmpresa & "&IdEstadoAccion=" & idEstadoAccion)

    End Sub

#End Region

End Class
