Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Partial Class EditarParametrosMonitoreo
    Inherits ZalsaNex.BasePage

    ''' <summary>
    ''' Company id for the page. As an instance field it starts at 0 on every request, so Page_Load
    ''' must fill it again from the request each time before the click handlers use it.
    ''' </summary>
    Private idEmpresa As Int32

    ''' <summary>
    ''' Runs on every request. It first resets the error control and the save and back buttons, then
    ''' loads data and permissions only on the first visit, and then reads IdEmpresa again. A save
    ''' postback therefore hides any earlier error before btnGuardar_Click decides whether to show
    ''' it.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        btnGuardar.Visible = True
        btnVolver.Visible = True
        ' The grids are bound only on the first load. On a postback they rebuild from view state,
        ' so the text the user typed is still in the text boxes when btnGuardar_Click and the
        ' parametros functions read them. Rebinding here would replace those edits with the stored
        ' values.
        If Not IsPostBack Then
            CargarControles()
            Permisos()
        End If
        ' Request(...) looks in the query string, form fields, cookies and server variables. The
        ' value is converted to Int32 implicitly, and the same string is passed to
        ' CargarNombreEmpresa, which takes an Int32.
        If Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = Request("IdEmpresa")
            CargarNombreEmpresa(Request("IdEmpresa"))
        End If
        ' The label keeps the id as text for the whole page. Every parametros function copies this
        ' text into each row's idEmpresa, so the saved rows carry the company from the current
        ' request. CInt runs only when the label is not empty.
        lblIdEmpresa.Text = Request("IdEmpresa")
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)

        End If

    End Sub

    ''' <summary>
    ''' Reads the profile from the session object stored under WebCambios.DATOS_SESION. Profiles 3
    ''' and 6 get save and cancel disabled. Profile 13 and any profile not listed keep both buttons
    ''' enabled.
    ''' </summary>
    Private Sub Permisos()
        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Case 13 is empty, so this profile behaves like any profile not listed here.
        Select Case sesionActual.IdPerfil
            Case 13
            Case 3, 6
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False


        End Select
    End Sub

    ''' <summary>
    ''' Loads the company through the service locator and shows the name from the first row of
    ''' tblEmpresa. Indexing row 0 expects the lookup to return at least one row; an empty table
    ''' raises an exception here.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Int32)
        Dim ws As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = ws.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Asks one service for five catalogs of the same company, then binds each one to its own grid.
    ''' The text boxes in these grids are later checked and read back by btnGuardar_Click and the
    ''' parametros functions.
    ''' </summary>
    Private Sub CargarControles()
        Dim ws As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' This sets the field itself because Page_Load calls this method before it reads
        ' IdEmpresa. Without this line the queries would run with the field still at 0.
        idEmpresa = Request("IdEmpresa")

        Dim dsManejabilidad As DsManejabilidadRiesgoResidual = ws.ConsultarManejabilidadRiesgoResidual(idEmpresa)
        gvManejabilidadRiesgo.DataSource = dsManejabilidad.TblManejabilidadRiesgoResidual
        ' The first column header is a localized label followed by the asterisk resource. The
        ' asterisk matches the rule in btnGuardar_Click that every text box in these grids must be
        ' filled.
        gvManejabilidadRiesgo.Columns(0).HeaderText = GetGlobalResourceObject("Idioma", "lblManejabilidad") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvManejabilidadRiesgo.DataBind()

        Dim dsEstado As DsEstadoRiesgo = ws.ConsultarEstadoRiesgo(idEmpresa)
        gvEstadoRiesgo.DataSource = dsEstado.TblEstadoRiesgo
        gvEstadoRiesgo.Columns(0).HeaderText = GetGlobalResourceObject("Idioma", "lblEstadoR") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvEstadoRiesgo.DataBind()

        Dim dsEfectividad As DsEfectividadTratamiento = ws.ConsultarEfectividadAccionesTratamiento(idEmpresa)
        gvEfectividadAccionesTratamiento.DataSource = dsEfectividad.TblEfectividadTratamiento
        gvEfectividadAccionesTratamiento.Columns(0).HeaderText = GetGlobalResourceObject("Idioma", "lblEfectividadM") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvEfectividadAccionesTratamiento.DataBind()

        Dim dsPrioridad As DsPrioridadAccionTratamiento = ws.ConsultarPrioridadAccionesTratamiento(idEmpresa)
        gvPrioridadRecomendacion.DataSource = dsPrioridad.TBLPrioridadAccionTratamiento
        gvPrioridadRecomendacion.Columns(0).HeaderText = GetGlobalResourceObject("Idioma", "lblPrioridadRecoM") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvPrioridadRecomendacion.DataBind()

        Dim dsEstadoReco As DsEstadoRecomendacion = ws.ConsultarEstadoRecomendacion(idEmpresa)
        gvEstadoRecomendacion.DataSource = dsEstadoReco.TblEstadoRecomendacion
        gvEstadoRecomendacion.Columns(0).HeaderText = GetGlobalResourceObject("Idioma", "lblEstadoRecoM") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvEstadoRecomendacion.DataBind()
    End Sub

    ''' <summary>
    ''' Checks the five grids one after another. The first empty text box stops the save and shows a
    ''' single required-field message. If none is empty, it builds five datasets from the grids and
    ''' sends them to the service in one call. The checks run manifestation, risk state,
    ''' effectiveness, recommendation state, then priority; the save arguments put priority before
    ''' recommendation state.
    ''' </summary>
    Protected Sub btnGuardar_Click(sender As Object, e As System.EventArgs) Handles btnGuardar.Click
        Dim ws As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim txtTextoManejabilidad As TextBox
        Dim gvrManejabilidad As GridViewRow
        For Each gvrManejabilidad In gvManejabilidadRiesgo.Rows
            txtTextoManejabilidad = gvrManejabilidad.FindControl("txtTextoManejabilidad")
            ' Only an exactly empty string fails. A box holding only spaces, such as "  ", passes
            ' and is saved as typed.
            If (txtTextoManejabilidad.Text = "") Then
                ' The exception is built, given to ucErroresLN, thrown and caught at once. The
                ' catch only shows the control and leaves the handler, so the exception never
                ' reaches the caller and nothing is saved.
                Try
                    Dim ex As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    ex.agregarError(err)
                    ucErroresLN.llenarErrores(ex)
                    Throw ex
                Catch ex2 As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If
        Next gvrManejabilidad

        ' Same required-field rule for the risk-state grid. It runs only when every manageability
        ' row was filled.
        Dim txtTextoEstadoRiesgo As TextBox
        Dim gvrEstadoRiesgo As GridViewRow
        For Each gvrEstadoRiesgo In gvEstadoRiesgo.Rows
            txtTextoEstadoRiesgo = gvrEstadoRiesgo.FindControl("txtTextoEstadoRiesgo")
            If (txtTextoEstadoRiesgo.Text = "") Then
                Try
                    Dim ex As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    ex.agregarError(err)
                    ucErroresLN.llenarErrores(ex)
                    Throw ex
                Catch ex2 As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If
        Next gvrEstadoRiesgo

        ' Same rule for the treatment-effectiveness grid.
        Dim txtTextoEfectividad As TextBox
        Dim gvrEfectividad As GridViewRow
        For Each gvrEfectividad In gvEfectividadAccionesTratamiento.Rows
            txtTextoEfectividad = gvrEfectividad.FindControl("txtTextoEfectividad")
            If (txtTextoEfectividad.Text = "") Then
                Try
                    Dim ex As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    ex.agregarError(err)
                    ucErroresLN.llenarErrores(ex)
                    Throw ex
                Catch ex2 As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If
        Next gvrEfectividad

        ' Same rule for the recommendation-state grid, checked before the priority grid.
        Dim txtTextoEstadoRecomendacion As TextBox
        Dim gvrEstadoRecomendacion As GridViewRow
        For Each gvrEstadoRecomendacion In gvEstadoRecomendacion.Rows
            txtTextoEstadoRecomendacion = gvrEstadoRecomendacion.FindControl("txtTextoEstadoRecomendacion")
            If (txtTextoEstadoRecomendacion.Text = "") Then
                Try
                    Dim ex As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    ex.agregarError(err)
                    ucErroresLN.llenarErrores(ex)
                    Throw ex
                Catch ex2 As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If
        Next gvrEstadoRecomendacion

        ' Same rule for the priority grid. It is the last check before the datasets are built.
        Dim txtTextoPrioridadRecomendacion As TextBox
        Dim gvrPrioridadRecomendacion As GridViewRow
        For Each gvrPrioridadRecomendacion In gvPrioridadRecomendacion.Rows
            txtTextoPrioridadRecomendacion = gvrPrioridadRecomendacion.FindControl("txtTextoPrioridadRecomendacion")
            If (txtTextoPrioridadRecomendacion.Text = "") Then
                Try
                    Dim ex As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    ex.agregarError(err)
                    ucErroresLN.llenarErrores(ex)
                    Throw ex
                Catch ex2 As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If
        Next gvrPrioridadRecomendacion

        ' The parametros functions have no As clause and return Object, so each result is cast
        ' back to its typed dataset here.
        Dim dsManejabilidadRiesgo As DsManejabilidadRiesgoResidual = CType(parametrosManejabilidad(), DsManejabilidadRiesgoResidual)
        Dim dsEstadoDelRiesgo As DsEstadoRiesgo = CType(parametrosEstadoDelRiesgo(), DsEstadoRiesgo)
        Dim dsEfectividadAT As DsEfectividadTratamiento = CType(parametrosEfectividadAT(), DsEfectividadTratamiento)
        Dim dsPrioridadRecomendacion As DsPrioridadAccionTratamiento = CType(parametrosPrioridadRecomendacion(), DsPrioridadAccionTratamiento)
        Dim dsEstadoReco As DsEstadoRecomendacion = CType(parametrosEstadoRecomendacion(), DsEstadoRecomendacion)
        Try
            ' On success the success label is shown and save is hidden. Back stays visible, so the
            ' user leaves through btnVolver_Click.
            ws.GuardarParametrosMonitoreo(dsManejabilidadRiesgo, dsEstadoDelRiesgo, dsEfectividadAT, dsPrioridadRecomendacion, dsEstadoReco)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False
            ucErroresLN.Visible = False
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            lblExito.Visible = False
            btnGuardar.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new dataset with one row per grid row, in grid order. The counter i always equals
    ''' the index of the row just added. For example, the third grid row adds row 2 and then fills
    ''' TblManejabilidadRiesgoResidual(2). The label texts go into typed columns through implicit
    ''' conversion.
    ''' </summary>
    Function parametrosManejabilidad()
        Dim ds As New DsManejabilidadRiesgoResidual
        Dim i As Integer = 0
        Dim lblIdManejabilidadFila As Label
        Dim lblIdDescripcion As Label
        Dim txtTextoManejabilidad As TextBox

        For Each gvr As GridViewRow In gvManejabilidadRiesgo.Rows
            ' The empty row must be added before it is filled, because the fields are then set
            ' through the table's positional indexer rather than on a row variable.
            ds.TblManejabilidadRiesgoResidual.AddTblManejabilidadRiesgoResidualRow(ds.TblManejabilidadRiesgoResidual.NewTblManejabilidadRiesgoResidualRow)
            lblIdManejabilidadFila = CType(gvr.FindControl("lblIdManejabilidad"), Label)
            lblIdDescripcion = CType(gvr.FindControl("lblIdDescripcion"), Label)
            txtTextoManejabilidad = CType(gvr.FindControl("txtTextoManejabilidad"), TextBox)
            ds.TblManejabilidadRiesgoResidual(i).idManejabilidad = lblIdManejabilidadFila.Text
            ds.TblManejabilidadRiesgoResidual(i).Manejabilidad = txtTextoManejabilidad.Text
            ds.TblManejabilidadRiesgoResidual(i).idDescripcion = lblIdDescripcion.Text
            ' The company id comes from the label, which Page_Load refills on each request, not
            ' from the grid.
            ds.TblManejabilidadRiesgoResidual(i).idEmpresa = lblIdEmpresa.Text
            i += 1
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Same one-row-per-grid-row pattern for risk states.
    ''' </summary>
    Function parametrosEstadoDelRiesgo()
        Dim ds As New DsEstadoRiesgo
        Dim i As Integer = 0

        For Each gvr As GridViewRow In gvEstadoRiesgo.Rows
            ds.TblEstadoRiesgo.AddTblEstadoRiesgoRow(ds.TblEstadoRiesgo.NewTblEstadoRiesgoRow)

            Dim lblIdEstadoRiesgoFila As Label = CType(gvr.FindControl("lblIdEstadoRiesgo"), Label)
            Dim lblIdDescripcion As Label = CType(gvr.FindControl("lblIdDescripcion"), Label)
            Dim txtTextoEstadoRiesgo As TextBox = CType(gvr.FindControl("txtTextoEstadoRiesgo"), TextBox)
            ds.TblEstadoRiesgo(i).idEstadoRiesgo = lblIdEstadoRiesgoFila.Text
            ds.TblEstadoRiesgo(i).idDescripcion = lblIdDescripcion.Text
            ds.TblEstadoRiesgo(i).EstadoRiesgo = txtTextoEstadoRiesgo.Text
            ds.TblEstadoRiesgo(i).idEmpresa = lblIdEmpresa.Text
            i += 1
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Same pattern for treatment effectiveness.
    ''' </summary>
    Function parametrosEfectividadAT()
        Dim ds As New DsEfectividadTratamiento
        ' This also sets the field from the label text. The rows do not use the field; they read
        ' the label directly.
        idEmpresa = lblIdEmpresa.Text
        Dim i As Integer = 0

        For Each gvr As GridViewRow In gvEfectividadAccionesTratamiento.Rows
            ds.TblEfectividadTratamiento.AddTblEfectividadTratamientoRow(ds.TblEfectividadTratamiento.NewTblEfectividadTratamientoRow)
            Dim lblIdEfectividad As Label = CType(gvr.FindControl("lblIdEfectividad"), Label)
            Dim lblIdDescripcion As Label = CType(gvr.FindControl("lblIdDescripcion"), Label)
            Dim txtTextoEfectividad As TextBox = CType(gvr.FindControl("txtTextoEfectividad"), TextBox)
            ds.TblEfectividadTratamiento(i).idEfectividad = lblIdEfectividad.Text
            ds.TblEfectividadTratamiento(i).Efectividad = txtTextoEfectividad.Text
            ds.TblEfectividadTratamiento(i).idDescripcion = lblIdDescripcion.Text
            ds.TblEfectividadTratamiento(i).idEmpresa = lblIdEmpresa.Text
            i += 1
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Same pattern for recommendation states.
    ''' </summary>
    Function parametrosEstadoRecomendacion()
        Dim ds As New DsEstadoRecomendacion
        idEmpresa = lblIdEmpresa.Text
        Dim i As Integer = 0

        For Each gvr As GridViewRow In gvEstadoRecomendacion.Rows
            ds.TblEstadoRecomendacion.AddTblEstadoRecomendacionRow(ds.TblEstadoRecomendacion.NewTblEstadoRecomendacionRow)

            ' The template control is named lblIdEstadoAccion, and its text fills the
            ' idEstadoAccion column.
            Dim lblIdEstadoRecomendacionFila As Label = CType(gvr.FindControl("lblIdEstadoAccion"), Label)
            Dim lblIdDescripcion As Label = CType(gvr.FindControl("lblIdDescripcion"), Label)
            Dim txtTextoEstadoRecomendacion As TextBox = CType(gvr.FindControl("txtTextoEstadoRecomendacion"), TextBox)
            ds.TblEstadoRecomendacion(i).idEstadoAccion = lblIdEstadoRecomendacionFila.Text
            ds.TblEstadoRecomendacion(i).idDescripcion = lblIdDescripcion.Text
            ds.TblEstadoRecomendacion(i).EstadoRecomendacion = txtTextoEstadoRecomendacion.Text
            ds.TblEstadoRecomendacion(i).idEmpresa = lblIdEmpresa.Text
            i += 1
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Same pattern for recommendation priorities.
    ''' </summary>
    Function parametrosPrioridadRecomendacion()
        Dim ds As New DsPrioridadAccionTratamiento
        idEmpresa = lblIdEmpresa.Text
        Dim i As Integer = 0

        For Each gvr As GridViewRow In gvPrioridadRecomendacion.Rows
            ds.TBLPrioridadAccionTratamiento.AddTBLPrioridadAccionTratamientoRow(ds.TBLPrioridadAccionTratamiento.NewTBLPrioridadAccionTratamientoRow)
            Dim lblIdPrioridadFila As Label = CType(gvr.FindControl("lblIdPrioridad"), Label)
            Dim lblIdDescripcion As Label = CType(gvr.FindControl("lblIdDescripcion"), Label)
            Dim txtTextoPrioridadRecomendacion As TextBox = CType(gvr.FindControl("txtTextoPrioridadRecomendacion"), TextBox)
            ds.TBLPrioridadAccionTratamiento(i).idPrioridad = lblIdPrioridadFila.Text
            ds.TBLPrioridadAccionTratamiento(i).idDescripcion = lblIdDescripcion.Text
            ds.TBLPrioridadAccionTratamiento(i).PrioridadRecomendacion = txtTextoPrioridadRecomendacion.Text
            ds.TBLPrioridadAccionTratamiento(i).idEmpresa = lblIdEmpresa.Text
            i += 1
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Leaves through the address kept in the session under paginaVolver.
    ''' </summary>
    Protected Sub btnCancelar_Click(sender As Object, e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Uses the field set by Page_Load in this same postback. If the request carried no
        ' IdEmpresa, the field is still 0 and the target becomes ParametrosSGR.aspx?IdEmpresa=0.
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
