' Shows the cost-benefit analysis of controls for one threat in a risk study, lets the user enter
' exposure factors before and after controls, computes the losses and the security benefit, and
' saves them. On the first request the query-string ids are copied into labels, and every later
' load reads them back. The study, the threat and the stored analysis come from services obtained
' through LocalizadorServicios, and they fill visible labels, hidden range labels and a Telerik
' chart. The calculate button validates the input, recomputes from the labels and text boxes, then
' saves through the stage-five service and reloads the analysis so the page shows the stored
' figures. Errors are listed through ucErroresLN, which Page_Load hides at the start of every
' request.
Imports Telerik.ReportViewer
Imports Telerik
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms
Imports System.Web.Configuration
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports System.Data.SqlClient
Imports Com.Alvozo.Reportes
Imports System.Math
Imports System.Web.UI.WebControls

''' <summary>
''' Every handler works on one threat of one study, whose ids travel between requests in labels
''' rather than in fields.
''' </summary>
Public Class CostoBeneficioDeControles
    Inherits BasePage
    ''' <summary>
    ''' Page fields do not survive between requests, so idEmpresa and idEstudio are re-read from
    ''' hidden labels on every load. idEstudioAmenaza is set only on the first load and at the start
    ''' of the calculation.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioAmenaza As Integer
    Private idEstudioAmenazaControl As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request so that an error list from an earlier postback disappears unless
        ' this request fills it again.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Query-string ids are read only on the first request, and each is written to a label
            ' so that later postbacks can recover it.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = CStr(idEstudio)
                ' When an IdEstudio is given, the company id stored with the study replaces any
                ' IdEmpresa from the query string, and lblIdEmpresa is overwritten with it too.
                idEmpresa = obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                idEstudioAmenaza = CInt(Request("IdEstudioAmenaza"))
                lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)
                ' The threat heading is filled first. The analysis then fills the cost, factor,
                ' loss and range labels that the calculation later reads.
                consultarDatosAmenaza(idEstudioAmenaza)
                consultarAnalisisDeAmenaza(idEstudioAmenaza)
            End If

        End If

        ' Runs on every request, postbacks included, so the return button and the other handlers
        ' see the ids from the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Obtencion de nombre de la empresa y del estudio para mostrarlo en etiqueta.
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Protected Function obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        ' Loads the study by id and copies its name, company name and company id into labels. Only
        ' the first row of the returned table is used, so the study is expected to exist.
        Dim estudios As DsEstudio
        Dim ServicioEstudios As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        estudios = ServicioEstudios.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = estudios.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = estudios.TblEstudio(0).nombreEmpresa
        lblIdEmpresa.Text = estudios.TblEstudio(0).idEmpresa
        ' Declared without a return type, so the label text is returned as Object and converted to
        ' Integer by the caller.
        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' Consultar datos de la amenaza seleccionada para el analisis y mostrarlos en el formulario.
    ''' </summary>
    ''' <param name="idEstudioAmenaza"></param>
    ''' <remarks></remarks>
    Protected Sub consultarDatosAmenaza(ByVal idEstudioAmenaza As Integer)
        ' Builds the heading from the first row returned for this id: the localized threat
        ' caption, then the threat id and description joined by a hyphen.
        Dim servicioAmenaza As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim amenazas As DsEstudioAmenaza
        amenazas = servicioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        lblDatos.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAmenaza")) & ": " & amenazas.TblEstudioAmenaza(0).idAmenaza & "-" & amenazas.TblEstudioAmenaza(0).descripcionAmenaza
        lblDatos.Visible = True
    End Sub

    ''' <summary>
    ''' Consultar datos del analisis de la amenaza realizado.
    ''' </summary>
    ''' <param name="idEstudioAmenaza"></param>
    ''' <remarks></remarks>
    Protected Sub consultarAnalisisDeAmenaza(ByVal idEstudioAmenaza As Integer)
        ' Fetches the stored analysis for the threat. Only its first row is used to fill the form,
        ' the chart, the cost warning and the two range texts.
        Dim servicioAmenaza As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim amenazas As DsEstudioAmenaza
        amenazas = servicioAmenaza.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(idEstudioAmenaza)

        cargarAnalisisAmenaza(amenazas)

        ' The chart is shown only once an exposure factor before controls has been stored, that
        ' is, after an analysis has been saved at least once.
        If Not amenazas.TblEstudioAmenaza(0).IsfactorExposicionAntesControlNull Then
            mostrarGrafica(idEstudioAmenaza)
        End If

        mostrarCostoCotalDeControles(amenazas)
        ' These texts show each allowed range as "initial-final" and are passed into the range
        ' error messages during the calculation.
        lblRangoAntesControles.Text = amenazas.TblEstudioAmenaza(0).valorInicialAC & "-" & amenazas.TblEstudioAmenaza(0).valorFinalAC
        lblRangoDespuesControles.Text = amenazas.TblEstudioAmenaza(0).valorInicialDC & "-" & amenazas.TblEstudioAmenaza(0).valorFinalDC

    End Sub

    ''' <summary>
    ''' Mostrar mensaje preguntando si el costo total de controles va ser mayor que el 10 porciento del valor de los activos seleccionados.
    ''' </summary>
    ''' <param name="datosAnalisis"></param>
    ''' <remarks></remarks>
    Protected Sub mostrarCostoCotalDeControles(ByVal datosAnalisis As DsEstudioAmenaza)
        ' Warns when the control cost exceeds ten percent of the total asset value, and shows
        ' nothing when no cost is stored. For example, assets of 50000 give a limit of 5000, so a
        ' cost of 6000 shows the warning while 5000 does not.
        If Not datosAnalisis.TblEstudioAmenaza(0).IscostoTotalControlNull Then
            Dim costoTotalControl As Decimal = datosAnalisis.TblEstudioAmenaza(0).costoTotalControl
            Dim valorTotalActivo As Decimal = datosAnalisis.TblEstudioAmenaza(0).valorTotalActivo
            Dim diezPorciento As Decimal
            ' The literal 0.1 is a Double, so the product is converted back to Decimal.
            diezPorciento = CDec(valorTotalActivo * 0.1)
            If costoTotalControl > diezPorciento Then
                lblMensCostoControles.Text = GetLocalResourceObject("lblCostoTotalExcedeValorActivos")
                lblMensCostoControles.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mostrar controles del analisis que son necesarios para el analisis.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub mostrarControlesAnalisis()
        ' Makes the analysis captions, value labels and factor text boxes visible, together with
        ' the calculate button.
        lblAC.Visible = True
        lblBeneficio.Visible = True
        lblCostoControles.Visible = True
        lblCostoControlesD.Visible = True
        lblDC.Visible = True
        lblFactorAC.Visible = True
        lblFactorDC.Visible = True
        lblFrecuenciaAD.Visible = True
        lblFrecuenciaDC.Visible = True
        lblPerdidaAAC.Visible = True
        lblPerdidaADC.Visible = True
        lblPerdidaSAC.Visible = True
        lblPerdidaSDC.Visible = True
        lblRiesgoInherente.Visible = True
        lblRiesgoResidual.Visible = True
        lblTotalActivos.Visible = True
        lblActivosD.Visible = True
        lblBeneficioSeguridadD.Visible = True
        lblCostoControlesD.Visible = True
        txtFactorAC.Visible = True
        txtFactorDC.Visible = True
        lblFrecuenciaACD.Visible = True
        lblFrecuenciaDCD.Visible = True
        lblPerdidaSACD.Visible = True
        lblPerdidaSDCD.Visible = True
        lblPerdidaAACD.Visible = True
        lblPerdidaADCD.Visible = True
        lblRiesgoInherenteD.Visible = True

        lblRiesgoresidualD.Visible = True
        btnCalcularAnalisis.Visible = True
    End Sub

    ''' <summary>
    ''' Ocultar eontroles del analisis.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ocultarControlesAnalisis()
        ' Hides the same captions, value labels and text boxes that mostrarControlesAnalisis
        ' shows, but leaves btnCalcularAnalisis as it is.
        lblAC.Visible = False
        lblBeneficio.Visible = False
        lblCostoControles.Visible = False
        lblCostoControlesD.Visible = False
        lblDC.Visible = False
        lblFactorAC.Visible = False
        lblFactorDC.Visible = False
        lblFrecuenciaAD.Visible = False
        lblFrecuenciaDC.Visible = False
        lblPerdidaAAC.Visible = False
        lblPerdidaADC.Visible = False
        lblPerdidaSAC.Visible = False
        lblPerdidaSDC.Visible = False
        lblRiesgoInherente.Visible = False
        lblRiesgoResidual.Visible = False
        lblTotalActivos.Visible = False
        lblActivosD.Visible = False
        lblBeneficioSeguridadD.Visible = False
        lblCostoControlesD.Visible = False
        txtFactorAC.Visible = False
        txtFactorDC.Visible = False
        lblFrecuenciaACD.Visible = False
        lblFrecuenciaDCD.Visible = False
        lblPerdidaSACD.Visible = False
        lblPerdidaSDCD.Visible = False
        lblPerdidaAACD.Visible = False
        lblPerdidaADCD.Visible = False
        lblRiesgoInherenteD.Visible = False

        lblRiesgoresidualD.Visible = False
    End Sub


    ''' <summary>
    ''' Cargar campos del analisis de la amenaza.
    ''' </summary>
    ''' <param name="datosAnalisis"></param>
    ''' <remarks></remarks>
    Protected Sub cargarAnalisisAmenaza(ByVal datosAnalisis As DsEstudioAmenaza)
        ' Money is shown as the local currency symbol followed by the number with two decimals.
        lblActivosD.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(datosAnalisis.TblEstudioAmenaza(0).valorTotalActivo, 2)
        lblBeneficioSeguridadD.Text = datosAnalisis.TblEstudioAmenaza(0).beneficioSeguridad
        ' Whether the cost label is filled depends on the before-controls factor being stored, not
        ' on the cost itself. When the label is blank, the calculation uses a cost of zero.
        If Not datosAnalisis.TblEstudioAmenaza(0).IsfactorExposicionAntesControlNull Then
            lblCostoControlesD.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(datosAnalisis.TblEstudioAmenaza(0).costoTotalControl, 2)
        Else
            lblCostoControlesD.Text = ""
        End If
        If Not datosAnalisis.TblEstudioAmenaza(0).IsfactorExposicionAntesControlNull Then
            ' Factors are shown as stored, in the same units the user types; the calculation
            ' divides them by 100.
            txtFactorAC.Text = datosAnalisis.TblEstudioAmenaza(0).factorExposicionAntesControl
        Else
            txtFactorAC.Text = ""
        End If
        If Not datosAnalisis.TblEstudioAmenaza(0).IsfactorExposicionDespuesControlNull Then
            txtFactorDC.Text = datosAnalisis.TblEstudioAmenaza(0).factorExposicionDespuesControl
        Else
            txtFactorDC.Text = ""
        End If
        lblFrecuenciaACD.Text = datosAnalisis.TblEstudioAmenaza(0).frecuenciaAC
        lblFrecuenciaDCD.Text = datosAnalisis.TblEstudioAmenaza(0).frecuenciaDC
        lblPerdidaAACD.Text = datosAnalisis.TblEstudioAmenaza(0).perdidaAnualAdCtrl
        lblPerdidaADCD.Text = datosAnalisis.TblEstudioAmenaza(0).perdidaAnualDdCtrl
        lblPerdidaSACD.Text = datosAnalisis.TblEstudioAmenaza(0).perdidaSimpleAdCtrl
        lblPerdidaSDCD.Text = datosAnalisis.TblEstudioAmenaza(0).perdidaSimpleDdCtrl
        lblRiesgoInherenteD.Text = datosAnalisis.TblEstudioAmenaza(0).descripcionRiesgoInherente
        lblRiesgoresidualD.Text = datosAnalisis.TblEstudioAmenaza(0).descripcionRiesgoDespuesControles

        'Ponemos los valores en las etiquetas ocultas para cargarlos cuando se realicen los calculos del analisis.
        lblNumeroVecesAC.Text = datosAnalisis.TblEstudioAmenaza(0).numeroVecesAC
        lblNumeroVecesDC.Text = datosAnalisis.TblEstudioAmenaza(0).numeroVecesDC

        ' The range bounds are kept in hidden labels. calcularValoresAnalisisAmenaza compares them
        ' with the simple loss, not with the factor.
        lblValorInicialAC.Text = datosAnalisis.TblEstudioAmenaza(0).valorInicialAC
        lblValorFinalAC.Text = datosAnalisis.TblEstudioAmenaza(0).valorFinalAC
        lblValorInicialDC.Text = datosAnalisis.TblEstudioAmenaza(0).valorInicialDC
        lblValorFinalDC.Text = datosAnalisis.TblEstudioAmenaza(0).valorFinalDC

        ' The button is shown whenever an analysis is loaded, so the user can recalculate.
        btnCalcularAnalisis.Visible = True

    End Sub

    ''' <summary>
    ''' Mostrar grafica de analisis de costos y controles.
    ''' </summary>
    ''' <param name="idEstudioAmenaza"></param>
    ''' <remarks></remarks>
    Protected Sub mostrarGrafica(ByVal idEstudioAmenaza As Integer)
        ' The viewer's report is treated as a ReporteGraficaCostosControl. Setting its threat id
        ' before making the viewer visible chooses which threat the chart shows.
        Dim reporteGrafica As ReporteGraficaCostosControl
        reporteGrafica = Me.rvReporteGraficaCostosControl.Report
        reporteGrafica.IdEstudioAmenaza = idEstudioAmenaza
        rvReporteGraficaCostosControl.Visible = True
    End Sub

    ''' <summary>
    ''' Page.IsValid includes the two custom validators on the factor text boxes, so non-decimal
    ''' factors do not reach the calculation.
    ''' </summary>
    Protected Sub btnCalcularAnalisis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcularAnalisis.Click
        If (Me.Page.IsValid) Then
            calcularValoresAnalisisAmenaza()
        End If
    End Sub

    ''' <summary>
    ''' Realizar calculos para analizar costo versus beneficios de controles.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub calcularValoresAnalisisAmenaza()
        ' Restores the threat id from its label, because the field is set only on the first load.
        ' guardarAnalisis relies on this value to reload the analysis afterwards.
        idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        Dim beneficioSeguridad As Decimal
        Dim costoControles As Decimal
        Dim factorExposicionAC As Decimal
        Dim factorExposicionDC As Decimal
        Dim numeroVecesAC As Decimal
        Dim numeroVecesDC As Decimal
        Dim perdidaSimpleAC As Decimal
        Dim perdidaSimpleDC As Decimal
        Dim perdidaAnualAC As Decimal
        Dim perdidaAnualDC As Decimal
        Dim valorTotalActivo As Decimal
        Dim perdidaAcumuladaAC As Decimal
        Dim perdidaAcumuladaDC As Decimal

        ' All inputs come from the labels filled by cargarAnalisisAmenaza and from the two factor
        ' boxes, not from the service. The calculation therefore works on what the page currently
        ' shows.
        valorTotalActivo = CDec(lblActivosD.Text)
        numeroVecesAC = CDec(lblNumeroVecesAC.Text)
        numeroVecesDC = CDec(lblNumeroVecesDC.Text)
        ' Factors are typed as percentages, so an entry of 40 becomes 0.4.
        factorExposicionAC = CDbl(txtFactorAC.Text) / 100
        factorExposicionDC = CDbl(txtFactorDC.Text) / 100
        If lblCostoControlesD.Text <> "" Then
            costoControles = CDec(lblCostoControlesD.Text)
        Else
            costoControles = 0
        End If
        'Primero se valida que los factores de exposici&oacute;n est&eacute;n entre los rangos establecidos.
        If txtFactorAC.Text <> "" And txtFactorDC.Text <> "" Then
            ' A factor after controls that is larger than the one before is rejected. The error is
            ' thrown and caught at once so that the error list is shown, the button stays visible,
            ' and the method returns before anything is computed or saved.
            If factorExposicionDC > factorExposicionAC Then
                Try
                    Dim errorNegocio As Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    Dim excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio

                    excepcion = New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    errorNegocio = New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValidacionFactorExpoAC"))
                    excepcion.agregarError(errorNegocio)
                    ucErroresLN.llenarErrores(excepcion)
                    Throw excepcion
                Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    ucErroresLN.Visible = True
                    btnCalcularAnalisis.Visible = True
                    Return
                End Try
            End If
        End If

        ' Calculando la p&eacute;rdida simple antes de aplicar los controles.
        If txtFactorAC.Text <> "" Then
            ' Simple loss is asset value times factor. With assets of 10000 and a factor of 40, it
            ' is 4000.
            perdidaSimpleAC = valorTotalActivo * factorExposicionAC

            'Se verifica si el factor de exposicion esta entre el rango.
            If lblValorInicialAC.Text > (CDbl(perdidaSimpleAC)) Or (CDbl(perdidaSimpleAC)) > lblValorFinalAC.Text Then
                Try
                    Dim errorNegocio As Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    Dim excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio

                    excepcion = New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    errorNegocio = New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValidacionFactorExpoAC"), lblRangoAntesControles.Text)
                    excepcion.agregarError(errorNegocio)
                    ucErroresLN.llenarErrores(excepcion)
                    Throw excepcion
                Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    ucErroresLN.Visible = True
                    btnCalcularAnalisis.Visible = True
                    Return
                End Try
            End If
        Else
            perdidaSimpleAC = 0
        End If
        lblPerdidaSACD.Text = perdidaSimpleAC
        ' Calculando la perdida Anual antes controles.
        perdidaAnualAC = perdidaSimpleAC * numeroVecesAC
        lblPerdidaAACD.Text = perdidaAnualAC


        If txtFactorDC.Text <> "" Then
            ' The same rule applies after controls. A factor of 10 on assets of 10000 gives a
            ' simple loss of 1000, which must fall within the after-controls range.
            perdidaSimpleDC = valorTotalActivo * factorExposicionDC

            'Se verifica si el factor de exposicion esta entre el rango.
            If lblValorInicialDC.Text > (CDbl(perdidaSimpleDC)) Or (CDbl(perdidaSimpleDC)) > lblValorFinalDC.Text Then
                Try
                    Dim errorNegocio As Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    Dim excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio

                    excepcion = New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    errorNegocio = New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValidacionFactorExpoDC"), lblRangoDespuesControles.Text)
                    excepcion.agregarError(errorNegocio)
                    ucErroresLN.llenarErrores(excepcion)
                    Throw excepcion
                Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    ucErroresLN.Visible = True
                    btnCalcularAnalisis.Visible = True
                    Return
                End Try
            End If
        Else
            perdidaSimpleDC = 0
        End If

        lblPerdidaSDCD.Text = perdidaSimpleDC
        'Calculando la p&eacute;rdida Simple despues de los controles.

        ' Calculando la perdida Anual despues controles.
        perdidaAnualDC = perdidaSimpleDC * numeroVecesDC
        lblPerdidaADCD.Text = perdidaAnualDC

        'Calculando el beneficio a la seguridad.
        beneficioSeguridad = perdidaAnualAC - perdidaAnualDC - costoControles
        lblBeneficioSeguridadD.Text = beneficioSeguridad

        ' Hidden before saving; guardarAnalisis shows it again only if the save fails.
        btnCalcularAnalisis.Visible = False
        guardarAnalisis()
    End Sub

    ''' <summary>
    ''' Guardar analisis de costo beneficio de controles en la amenaza.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub guardarAnalisis()
        ' Builds a new single-row dataset holding the threat id, the two factors as typed
        ' (percent, not divided by 100), and the computed losses and benefit. The losses and
        ' benefit are read back from the labels the calculation just filled.
        Dim amenazas As New DsEstudioAmenaza
        amenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
        amenazas.TblEstudioAmenaza(0).idEstudioAmenaza = lblIdEstudioAmenaza.Text

        amenazas.TblEstudioAmenaza(0).factorExposicionAntesControl = CDec(txtFactorAC.Text)
        amenazas.TblEstudioAmenaza(0).factorExposicionDespuesControl = CDec(txtFactorDC.Text)

        amenazas.TblEstudioAmenaza(0).perdidaSimpleAdCtrl = CDec(lblPerdidaSACD.Text)
        amenazas.TblEstudioAmenaza(0).perdidaSimpleDdCtrl = CDec(lblPerdidaSDCD.Text)
        amenazas.TblEstudioAmenaza(0).perdidaAnualAdCtrl = CDec(lblPerdidaAACD.Text)
        amenazas.TblEstudioAmenaza(0).perdidaAnualDdCtrl = CDec(lblPerdidaADCD.Text)
        amenazas.TblEstudioAmenaza(0).beneficioSeguridad = CDec(lblBeneficioSeguridadD.Text)

        Dim servicioAmenaza As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' A business-logic error from the service is listed in ucErroresLN and leaves the button
        ' visible for another attempt. The method then returns without reloading.
        Try
            servicioAmenaza.GuardarDatosAnalisisCostoBeneficioDeAmenaza(amenazas)
            lblExitoAnalisis.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExitoAnalisis.Visible = True
            btnCalcularAnalisis.Visible = False
        Catch excepcion As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcion)
            btnCalcularAnalisis.Visible = True
            Return
        End Try

        ' Reloads the stored analysis so the form shows what the service saved. The chart is then
        ' shown even when the reload did not show it.
        consultarAnalisisDeAmenaza(idEstudioAmenaza)
        mostrarGrafica(idEstudioAmenaza)
    End Sub

    ''' <summary>
    ''' Boton de regresar al formulario.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa and idEstudio come from the labels restored in Page_Load, so the return page
        ' receives the same company and study.
        Response.Redirect("VerAmenazasAnalisisCostoBeneficio.aspx" & "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Validar que el factor de exposicion sea decimal.
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Protected Sub cvFactorAc_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFactorAc.ServerValidate
        ' Validity is decided by WebCambios.DecimalEsValido on the box's value. Only on failure is
        ' the validator text set, to the localized lblValorInicialNoValido message.
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        If Not args.IsValid Then
            cvFactorAc.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValorInicialNoValido"))
        End If
    End Sub

    ''' <summary>
    ''' Validar que el factor de exposicion sea decimal.
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Protected Sub cvFactorDC_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFactorDC.ServerValidate
        ' Applies the same check and message as cvFactorAc, for the factor after controls.
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        If Not args.IsValid Then
            cvFactorDC.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValorInicialNoValido"))
        End If
    End Sub
End Class
