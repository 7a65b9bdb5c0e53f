Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO
Imports System.Web

''' <summary>
''' Code-behind for a report-selection page tied to one company id. Some dropdowns redirect straight
''' to a report page. The Aceptar button first validates a date or amount range, then redirects. The
''' area/process selector loads its choices from the Rero service before redirecting to an analysis
''' report.
''' </summary>
Public Class ReportesRERO
    Inherits BasePage

    ''' <summary>
    ''' Keeps the company id between postbacks. Label text set in code is kept in view state, so
    ''' Page_Load can read it back each request after the query value is no longer read.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEventoOperativo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblReportesRERO As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Error display user control. Every validation failure below hands it an
    ''' ExceptionLogicaNegocio through llenarErrores.
    ''' </summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDetalleEPRO As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Report list whose option values "1" to "11" each map to one report page in
    ''' drpDetalleEPRO_SelectedIndexChanged. Any other value leaves the page where it is.
    ''' </summary>
    Protected WithEvents drpDetalleEPRO As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblDetalleEPROPorPeriodo As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Period report list. Its value " " means "not chosen", and btnAceptar_Click tests for exactly
    ''' that value to pick the date branch.
    ''' </summary>
    Protected WithEvents drpDetalleEPROPorPeriodo As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblDetalleEPROPorRangosCuantias As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Amount report list. It uses the same " " convention as the period list, and its options "1"
    ''' to "10" reach the same report pages as the period list.
    ''' </summary>
    Protected WithEvents drpDetalleEPROPorRangosCuantias As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblMatricesPerdidasXRiesgoOperativo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpMatricesPerdidasXRiesgoOperativo As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblAnalisis As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Chooses between area analysis (value "1") and process analysis (any other value). It is read
    ''' both when filling drpElemento and when redirecting from it.
    ''' </summary>
    Protected WithEvents rblSelTipoReporte As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents drpElemento As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblNoElemento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDe As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDe As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnFechaDesde As Global.System.Web.UI.WebControls.Button
    Protected WithEvents lblHasta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtHasta As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnFechaHasta As Global.System.Web.UI.WebControls.Button
    Protected WithEvents cdFechaDesde As Global.System.Web.UI.WebControls.Calendar
    Protected WithEvents cdFechaHasta As Global.System.Web.UI.WebControls.Calendar
    Protected WithEvents btnAceptar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Per-request copy of the company id. A new page instance starts at 0 on each request, so
    ''' Page_Load refills it from lblIdEmpresa before any event handler uses it.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only the first request reads the id from the request. The Request indexer searches the
        ' query string, form, cookies and server variables in turn.
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                ' Implicit String-to-Integer conversion. A non-numeric IdEmpresa throws here. A
                ' missing one skips this block, leaves idEmpresa at 0 and stores "0" in the label.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            lblIdEmpresa.Text = idEmpresa
        End If

        ' Runs on every request, postbacks included, so handlers such as btnVolver_Click and the
        ' redirects see the id chosen on the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        ' Called on every load, so the controls are added again to the inherited
        ' ControlesExcluidosReadOnly collection on each request of the new page instance.
        validarUsuarios()

    End Sub

    Public Sub validarUsuarios()
        ' Requires the session entry WebCambios.DATOS_SESION to exist. If it is missing, CType
        ' yields Nothing and reading IdPerfil throws a NullReferenceException.
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Only profile id 6 gets the listed controls added. Every other profile leaves the
        ' collection as BasePage set it up.
        If (datosSesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(drpDetalleEPRO)
            ControlesExcluidosReadOnly.Add(drpDetalleEPROPorPeriodo)
            ControlesExcluidosReadOnly.Add(drpDetalleEPROPorRangosCuantias)
            ControlesExcluidosReadOnly.Add(drpMatricesPerdidasXRiesgoOperativo)
            ControlesExcluidosReadOnly.Add(btnFechaDesde)
            ControlesExcluidosReadOnly.Add(btnFechaHasta)
            ControlesExcluidosReadOnly.Add(cdFechaDesde)
            ControlesExcluidosReadOnly.Add(cdFechaHasta)
            ControlesExcluidosReadOnly.Add(txtDe)
            ControlesExcluidosReadOnly.Add(txtHasta)
            ControlesExcluidosReadOnly.Add(cdFechaHasta)
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(rblSelTipoReporte)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        ' Obtains the company configuration service through the service locator and loads the
        ' company's dataset by id.
        Dim confEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = confEmpresa.CargarEmpresa(empresaId)
        ' Takes the name from the first row. If the dataset has no row for the id, indexing row 0
        ' throws.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub drpDetalleEPRO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                drpDetalleEPRO.SelectedIndexChanged

        ' SelectedValue is compared as a string, so "1" and "01" are different values.
        Dim expresion As String = drpDetalleEPRO.SelectedValue

        If expresion = "1" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Categoría de Riesgo (En Resumen).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "2" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Categoría de Riesgo (Detallado).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "3" Then
            'Reporte Resumen de Utilización de Provisiones por Categoría de Riesgo
            Response.Redirect("../Reportes/RERO/ReporteResumenUtilizacionProvisionPorCategoria.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "4" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por linea (En Resumen).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasPorLineaOperativa_Resumen.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "5" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Linea (Detallado).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "6" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Tipo de Pérdida (En Resumen).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasPorTipoPerdida_Resumen.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "7" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Tipo de Pérdida (Detallado).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasTipoPerdida_Detalle.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "8" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Área Organizacional (En Resumen).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "9" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas Área Organizacional (Detallado).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "10" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Zona Geográfica  (En Resumen).
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasZonaGeografica_Resumen.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "11" Then
            'Reporte Cantidad y Cuantía Ponderada de Pérdidas por Zona Geográfica.
            Response.Redirect("../Reportes/RERO/ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle.aspx?IdEmpresa=" & idEmpresa)
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the RERO main page, carrying the same company id. If no id arrived on the
        ' first load, the value passed is 0.
        Response.Redirect("PaginaRERO.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    ''' <summary>
    ''' Switches the shared De/Hasta inputs to date mode with global resource labels. The resource
    ''' text is used as a format string with no arguments, so it must not contain braces.
    ''' </summary>
    Protected Sub mostrarControlesPeriodo() Handles drpDetalleEPROPorPeriodo.SelectedIndexChanged
        Me.lblDe.Text = String.Format(GetGlobalResourceObject("Idioma", "lblDe"))
        lblDe.Visible = True
        txtDe.Visible = True
        Me.lblHasta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblHasta"))
        lblHasta.Visible = True
        txtHasta.Visible = True
        btnAceptar.Visible = True

        ' Clears the amount list so only one mode is active when Aceptar is pressed. An item with
        ' value " " must exist in that list, or setting SelectedValue throws.
        drpDetalleEPROPorRangosCuantias.SelectedValue = " "
        ' Date mode shows the calendar buttons as an alternative to typing the dates.
        btnFechaDesde.Visible = True
        btnFechaHasta.Visible = True
        txtDe.Enabled = True
        txtHasta.Enabled = True

    End Sub

    ''' <summary>
    ''' Same shared inputs, switched to amount mode. Here the labels come from local page resources
    ''' rather than the global "Idioma" file.
    ''' </summary>
    Protected Sub mostrarControlesCuantia() Handles drpDetalleEPROPorRangosCuantias.SelectedIndexChanged
        Me.lblDe.Text = String.Format(GetLocalResourceObject("lblDesde"))
        lblDe.Visible = True
        txtDe.Visible = True
        Me.lblHasta.Text = String.Format(GetLocalResourceObject("lblHasta"))
        lblHasta.Visible = True
        txtHasta.Visible = True
        btnAceptar.Visible = True

        ' Clears the period list, so btnAceptar_Click, which tests the period list first, falls
        ' through to the amount branch.
        drpDetalleEPROPorPeriodo.SelectedValue = " "
        ' Amounts are typed as numbers, so the calendar pickers are hidden in this mode.
        btnFechaDesde.Visible = False
        btnFechaHasta.Visible = False
        txtDe.Enabled = True
        txtHasta.Enabled = True

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' The period list is checked first. If both lists somehow held a value, the date branch
        ' would win.
        If (drpDetalleEPROPorPeriodo.SelectedValue <> " ") Then
            Try
                ' If either date box is empty, nothing happens and no message is shown. `And`
                ' evaluates both sides, which is harmless for these comparisons.
                If ((txtDe.Text <> "") And (txtHasta.Text <> "")) Then
                    ' IsDate uses the current culture, so the same text can pass or fail depending
                    ' on the server or thread culture.
                    If (Not (IsDate(txtDe.Text)) Or Not (IsDate(txtHasta.Text))) Then
                        Dim ex As New ExceptionLogicaNegocio()
                        Dim errorLN As New ErrorLogicaNegocio()
                        errorLN.Descripcion = String.Format(GetLocalResourceObject("NoFecha"))
                        ex.agregarError(errorLN)
                        Me.ucErroresLN.llenarErrores(ex)
                        ' Raised only to reach the Catch below, which makes the error control
                        ' visible. Only ExceptionLogicaNegocio is caught, so other exceptions
                        ' leave the handler.
                        Throw ex
                    End If

                    ' Equal dates pass; only a start later than the end is rejected.
                    If Convert.ToDateTime(txtDe.Text) > Convert.ToDateTime(txtHasta.Text) Then
                        Dim ex As New ExceptionLogicaNegocio()
                        Dim errorLN As New ErrorLogicaNegocio()
                        errorLN.Descripcion = String.Format(GetLocalResourceObject("lblRangoFechaNoValido"))
                        ex.agregarError(errorLN)
                        Me.ucErroresLN.llenarErrores(ex)
                        Throw ex
                    End If

                    ' Both texts have already passed IsDate and the order check. They are now
                    ' converted through WebCambios before being put in the URL.
                    Dim fechaInicialCadena As Date = WebCambios.ObtenerCadenaComoFechaSinHora(txtDe.Text)
                    Dim fechaFinalCadena As Date = WebCambios.ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                    ' False tells the shared ...PorRango report pages that the range is by dates.
                    ' The amount branch sends True to the same pages.
                    Dim rangoCuantia As Boolean = False
                    Dim expresion As String = drpDetalleEPROPorPeriodo.SelectedValue

                    If expresion = "1" Then
                        ' Concatenating a Date into the URL formats it with the current culture,
                        ' and the Boolean appears as "False". The target page must parse those
                        ' forms. Response.Redirect's ThreadAbortException is not caught by the
                        ' ExceptionLogicaNegocio handler.
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "2" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "3" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "4" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "5" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "6" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "7" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasAreaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "8" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasAreaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "9" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasZonaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    ElseIf expresion = "10" Then
                        Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasZonaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&FechaDesde=" & fechaInicialCadena & "&FechaHasta=" & fechaFinalCadena & "&RangoCuantia=" & rangoCuantia)
                    End If
                End If
            Catch ex As ExceptionLogicaNegocio
                ' Makes the error control visible and fills it from the caught exception.
                Me.ucErroresLN.Visible = True
                Me.ucErroresLN.llenarErrores(ex)
            End Try
        ElseIf drpDetalleEPROPorRangosCuantias.SelectedValue <> " " Then
            Try

                ' IsNumeric returns False for an empty box, so an empty amount is reported with
                ' the NoNumero message rather than ignored as in the date branch.
                If (Not IsNumeric(txtDe.Text)) Or (Not IsNumeric(txtHasta.Text)) Then
                    Dim ex As New ExceptionLogicaNegocio()
                    Dim errorLN As New ErrorLogicaNegocio()
                    errorLN.Descripcion = String.Format(GetLocalResourceObject("NoNumero"))
                    ex.agregarError(errorLN)
                    Me.ucErroresLN.llenarErrores(ex)
                    Throw ex
                End If

                ' Convert.ToDecimal parses with the current culture. For example, "100" and "500"
                ' give 100 and 500.
                Dim rangoCuantiaInicial As Decimal = Convert.ToDecimal(txtDe.Text)
                Dim rangoCuantiaFinal As Decimal = Convert.ToDecimal(txtHasta.Text)
                Dim rangoCuantia As Boolean = True
                Dim expresion As String = drpDetalleEPROPorRangosCuantias.SelectedValue

                If expresion = "1" Then
                    ' Worked example: with company 7, amounts 100 and 500 and option "1", the URL
                    ' ends in ?IdEmpresa=7&RangoDesde=100&RangoHasta=500&RangoCuantia=True.
                    ' Decimals are rendered with the current culture's separator.
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "2" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "3" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "4" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "5" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "6" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "7" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasAreaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "8" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasAreaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "9" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasZonaPorRango_Resumen.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                ElseIf expresion = "10" Then
                    Response.Redirect("../Reportes/RERO/ReporteCantCuantiaPerdidasZonaPorRango_Detalle.aspx?IdEmpresa=" & idEmpresa & "&RangoDesde=" & rangoCuantiaInicial & "&RangoHasta=" & rangoCuantiaFinal & "&RangoCuantia=" & rangoCuantia)
                End If
            Catch ex As ExceptionLogicaNegocio
                ' Same error display as the date branch. Here it is reached only by the NoNumero
                ' exception.
                Me.ucErroresLN.Visible = True
                Me.ucErroresLN.llenarErrores(ex)
            End Try
        End If

    End Sub

    Protected Sub btnFechaDesde_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFechaDesde.Click
        ' Only shows the calendar. The date reaches the text box when
        ' cdFechaDesde_SelectionChanged fires.
        cdFechaDesde.Visible = True
    End Sub

    Protected Sub btnFechaHasta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFechaHasta.Click
        cdFechaHasta.Visible = True
    End Sub

    Protected Sub cdFechaDesde_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cdFechaDesde.SelectionChanged
        ' The Date is converted to text with the current culture. That same text is later checked
        ' by IsDate and Convert.ToDateTime in btnAceptar_Click.
        txtDe.Text = cdFechaDesde.SelectedDate
        ' Hides the calendar again once a date is picked, and focus goes back to the filled text
        ' box.
        cdFechaDesde.Visible = False
        txtDe.Focus()

    End Sub

    Protected Sub cdFechaHasta_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cdFechaHasta.SelectionChanged
        ' Mirror of the start-date handler, for the end date.
        txtHasta.Text = cdFechaHasta.SelectedDate
        cdFechaHasta.Visible = False
        txtHasta.Focus()

    End Sub

    ''' <summary>
    ''' Checks only the date order, and only when both boxes are filled. It does not check that the
    ''' text is a date.
    ''' </summary>
    Protected Sub ValidarRangoFecha()

        Try

            If ((txtDe.Text <> "") And (txtHasta.Text <> "")) Then

                ' Convert.ToDateTime throws FormatException for text that is not a date. That
                ' exception is not caught by the ExceptionLogicaNegocio handler below.
                If Convert.ToDateTime(txtDe.Text) > Convert.ToDateTime(txtHasta.Text) Then
                    Dim ex As New ExceptionLogicaNegocio()
                    Dim e As New ErrorLogicaNegocio()
                    e.Descripcion = String.Format(GetLocalResourceObject("lblRangoFechaNoValido"))
                    ex.agregarError(e)
                    Me.ucErroresLN.llenarErrores(ex)
                    Throw ex
                End If
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub drpMatricesPerdidasXRiesgoOperativo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                drpMatricesPerdidasXRiesgoOperativo.SelectedIndexChanged

        ' Three matrix pages, selected by values "1" to "3". They are resolved relative to the
        ' current folder, not ../Reportes/RERO.
        Dim expresion As String = drpMatricesPerdidasXRiesgoOperativo.SelectedValue
        If expresion = "1" Then
            Response.Redirect("MatrizCategoriasVsAgentes.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "2" Then
            Response.Redirect("MatrizCategoriasVsAreas.aspx?IdEmpresa=" & idEmpresa)
        ElseIf expresion = "3" Then
            Response.Redirect("MatrizCategoriasVsLineasOperativas.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub rblSelTipoReporte_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblSelTipoReporte.SelectedIndexChanged
        ' Obtains the Rero service through the locator for either data source below.
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        ' "1" loads the organizational areas linked to the company's events. Any other value loads
        ' the processes related to its events.
        If rblSelTipoReporte.SelectedValue = "1" Then

            Dim areas As DsAreaOrganizacional = rero.ConsultarAreasAsociadasAEventosDeEmpresa(idEmpresa)

            ' With no rows, the list is hidden and a local-resource message shown instead, so the
            ' user cannot pick a nonexistent element.
            If areas.TblAreaOrganizacional.Count > 0 Then
                drpElemento.DataSource = areas
                ' Text and value fields are taken from the typed dataset's column names, so
                ' renaming a column in the dataset follows through here.
                drpElemento.DataTextField = areas.TblAreaOrganizacional.nombreAreaColumn.ColumnName
                drpElemento.DataValueField = areas.TblAreaOrganizacional.idAreaColumn.ColumnName
                drpElemento.DataBind()
                ' WebCambios.adicionaVacioADropDown is called after DataBind, so it runs on the
                ' list already bound.
                WebCambios.adicionaVacioADropDown(drpElemento)
                lblNoElemento.Visible = False
                drpElemento.Visible = True
            Else
                lblNoElemento.Text = String.Format(GetLocalResourceObject("lblNoArea"))
                lblNoElemento.Visible = True
                drpElemento.Visible = False

            End If

        Else
            ' Same pattern as the area branch, bound to process description and process-company
            ' id.
            Dim procesos As DsEventoOperativo = rero.ConsultarProcesosRelacionadaConEventoPorEmpresa(idEmpresa)

            If procesos.TblEventoOperativo.Count > 0 Then
                drpElemento.DataSource = procesos
                drpElemento.DataTextField = procesos.TblEventoOperativo.descripcionProcesoColumn.ColumnName
                drpElemento.DataValueField = procesos.TblEventoOperativo.idProcesoEmpresaColumn.ColumnName
                drpElemento.DataBind()
                WebCambios.adicionaVacioADropDown(drpElemento)
                lblNoElemento.Visible = False
                drpElemento.Visible = True

            Else
                lblNoElemento.Text = String.Format(GetLocalResourceObject("lblNoProceso"))
                lblNoElemento.Visible = True
                drpElemento.Visible = False

            End If
        End If

    End Sub

    Protected Sub drpElemento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpElemento.SelectedIndexChanged
        ' CType to Integer requires a numeric selected value. A blank or non-numeric item would
        ' throw an InvalidCastException here.
        Dim elemento As Integer = CType(drpElemento.SelectedValue, Integer)

        ' The report type is read again at redirect time, so area ids go to the area report and
        ' process ids to the process report.
        If rblSelTipoReporte.SelectedValue = "1" Then
            Response.Redirect("../Reportes/RERO/ReporteAnalisisEventoPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdElemento=" & elemento)
        Else
            Response.Redirect("../Reportes/RERO/ReporteAnalisisEventoPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdElemento=" & elemento)
        End If
    End Sub


End Class
