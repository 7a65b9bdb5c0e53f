' A web page that shows the controls selected for one threat of a risk study and lets the user
' enter and save the acquisition, installation, maintenance and operation costs of one of them. On
' first load, the query string values IdEstudio and IdEstudioAmenaza drive the study and company
' lookup, the check of total control cost against asset value, the binding of the control grid and
' the threat caption. Ids are kept in labels because the page fields start empty on every request.
' Choosing a grid row with the VERCONTROLES command fills the cost boxes and records the control
' id, and btnGuardar needs that id before it saves.
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

Public Class AnalisisCostoControlPorAmenaza
    Inherits BasePage

    ''' <summary>
    ''' These fields are reset on every request. Only idEmpresa and idEstudio are restored from
    ''' labels in Page_Load; idEstudioAmenaza is set only on first load, and idEstudioAmenazaControl
    ''' only in the row command handler.
    ''' </summary>
    Dim idEmpresa, idEstudio, idEstudioAmenaza, idEstudioAmenazaControl As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These two are reset on every request, so an error panel shown earlier is hidden again
        ' and a save button hidden after a save reappears.
        ucErroresLN.Visible = False
        btnGuardar.Visible = True

        If (Not IsPostBack) Then

            If (Not IsNothing(Request("IdEstudio"))) Then

                idEstudio = CType(Request("IdEstudio"), Integer)
                lblIdEstudio.Text = CStr(idEstudio)
                ' The function has no declared return type, so it returns the label text as Object
                ' and the assignment converts it to Integer.
                idEmpresa = obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            If (Not IsNothing(Request("IdEstudioAmenaza"))) Then

                idEstudioAmenaza = CType(Request("IdEstudioAmenaza"), Integer)
                Me.lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)
                ' Each of these three calls fetches its own service and data, so their order only
                ' affects which labels are filled first.
                Me.consultarRelacionCostoControlesValorTotalActivos(idEstudioAmenaza)
                Me.cargarControles(idEstudioAmenaza)
                Me.consultarDatosAmenaza(idEstudioAmenaza)

            End If

        End If

        ' This runs on postbacks as well. The labels keep their text across requests, so
        ' btnVolver_Click, which runs after Page_Load, sees the ids here.
        If (Me.lblIdEmpresa.Text <> "") Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If

        If (Me.lblIdEstudio.Text <> "") Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Reads only row 0 of the loaded study, so the study must exist. The name labels are filled as
    ''' a side effect, along with the company id label that is returned.
    ''' </summary>
    Protected Function obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno
        servicioEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datosEstudio As DsEstudio
        datosEstudio = servicioEstudio.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = datosEstudio.TblEstudio(0).nombreEmpresa
        Me.lblIdEmpresa.Text = CStr(datosEstudio.TblEstudio(0).idEmpresa)

        Return Me.lblIdEmpresa.Text
    End Function

    Protected Sub consultarDatosAmenaza(ByVal idEstudioAmenaza As Integer)

        Dim servicioEstudio As ISistemaGestionRiesgosEtapaDos
        servicioEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim datosAmenaza As DsEstudioAmenaza
        datosAmenaza = servicioEstudio.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        ' Builds a caption of the form "<localized threat word>: <idAmenaza>-<description>".
        Me.lblDatosAmenaza.Text = "" & String.Format(GetGlobalResourceObject("Idioma", "lblAmenaza")) & ": " & datosAmenaza.TblEstudioAmenaza(0).idAmenaza & "-" & datosAmenaza.TblEstudioAmenaza(0).descripcionAmenaza
        Me.lblDatosAmenaza.Visible = True
    End Sub

    Protected Sub cargarControles(ByVal idEstudioAmenaza As Integer)

        Dim servicioEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        servicioEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim servicioEtapaCinco As ISistemaGestionRiesgosEtapaCinco
        servicioEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim datosControl As DsEstudioAmenazaControl
        ' The grid is bound to the controls selected for this threat for cost-benefit analysis.
        ' The grid's row events then fill the status text and handle row selection.
        datosControl = servicioEtapaCinco.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(idEstudioAmenaza)
        Me.gvDatosControl.DataSource = datosControl
        Me.gvDatosControl.DataBind()
        Me.gvDatosControl.Visible = True

    End Sub

    ''' <summary>
    ''' Warns when the total cost of the threat's controls is above 10% of the total asset value. No
    ''' check is made when the total cost is null.
    ''' </summary>
    Protected Sub consultarRelacionCostoControlesValorTotalActivos(ByVal idEstudioAmenaza As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaCinco
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim estudioAmenaza As DsEstudioAmenaza

        estudioAmenaza = servicio.ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza(idEstudioAmenaza)

        If (estudioAmenaza.TblEstudioAmenaza(0).IscostoTotalControlNull = False) Then
            Dim costoTotal As Decimal = estudioAmenaza.TblEstudioAmenaza(0).costoTotalControl
            Dim valorTotalActivos As Decimal = estudioAmenaza.TblEstudioAmenaza(0).valorTotalActivo
            Dim costoPermitido As Decimal

            ' The 0.1 literal is a Double, so the product is computed as Double and then converted
            ' back to Decimal. Example: assets of 50,000 give an allowed cost of 5,000.
            costoPermitido = CType(valorTotalActivos * 0.1, Decimal)

            ' The comparison is strict. A total of 5,200 against 5,000 shows the warning, while a
            ' total of exactly 5,000 does not.
            If (costoTotal > costoPermitido) Then
                'Debe modificar la Solución para que quede de acuerdo con los controles asignados a la      amenaza
                Me.lblMensCostoControles.Text = GetLocalResourceObject("lblCostoTotalExcedeValorActivos")
                Me.lblMensCostoControles.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the cost editor labels and text boxes. It does not change the grid.
    ''' </summary>
    Protected Sub mostrarElementosCostoControl()
        Me.lblAdquisicion.Visible = True
        Me.lblInstalacion.Visible = True
        Me.lblMantenimiento.Visible = True
        Me.lblOperacion.Visible = True
        Me.lblCosto.Visible = True
        Me.lblCostoTotal.Visible = True
        Me.txtAdquisicion.Visible = True
        Me.txtMantenimiento.Visible = True
        Me.txtOperacion.Visible = True
        Me.txtInstalacion.Visible = True

    End Sub

    ''' <summary>
    ''' Unlike the show routine, this also hides the control grid.
    ''' </summary>
    Protected Sub ocultarElementosCostoControl()
        Me.lblAdquisicion.Visible = False
        Me.lblInstalacion.Visible = False
        Me.lblMantenimiento.Visible = False
        Me.lblOperacion.Visible = False
        Me.lblCosto.Visible = False
        Me.lblCostoTotal.Visible = False
        Me.txtAdquisicion.Visible = False
        Me.txtMantenimiento.Visible = False
        Me.txtOperacion.Visible = False
        Me.txtInstalacion.Visible = False
        Me.gvDatosControl.Visible = False


    End Sub

    ''' <summary>
    ''' Fills the editor from row 0 of the control data. The total label shows the stored
    ''' costoTotControl and does not add up the four boxes.
    ''' </summary>
    Protected Sub cargarCostosControl(ByVal datosControl As DsEstudioAmenazaControl)
        Me.txtAdquisicion.Text = CStr(datosControl.TblEstudioAmenazaControl(0).costoAdquisicion)
        Me.txtInstalacion.Text = CStr(datosControl.TblEstudioAmenazaControl(0).costoInstalacion)
        Me.txtMantenimiento.Text = CStr(datosControl.TblEstudioAmenazaControl(0).costoMantenimiento)
        Me.txtOperacion.Text = CStr(datosControl.TblEstudioAmenazaControl(0).costoOperacional)
        Me.lblCostoTotal.Text = CStr(datosControl.TblEstudioAmenazaControl(0).costoTotControl)
    End Sub

    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' Saving needs both valid input from the custom validators and a control picked from the
        ' grid. Without the id label, no row would identify the control.
        If (Not Page.IsValid OrElse Me.lblIdEstudioAmenazaControl.Text = "") Then
            Return
        End If

        Dim datosControl As New DsEstudioAmenazaControl
        ' A new empty row is added so that row 0 exists and the assignments below can fill it.
        datosControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(datosControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow)
        Dim costoAdquisicion As Decimal
        Dim costoInstalacion As Decimal
        Dim costoMantenimiento As Decimal
        Dim costoOperacional As Decimal
        Dim costoTotal As Decimal

        ' A blank box counts as zero. Non-blank text has already passed the IsNumeric check of its
        ' validator.
        If (Me.txtAdquisicion.Text = "") Then
            costoAdquisicion = 0
        Else
            costoAdquisicion = CType(Me.txtAdquisicion.Text, Decimal)
        End If
        If (Me.txtOperacion.Text = "") Then
            costoOperacional = 0
        Else
            costoOperacional = CType(Me.txtOperacion.Text, Decimal)
        End If

        If (Me.txtMantenimiento.Text = "") Then
            costoMantenimiento = 0
        Else
            costoMantenimiento = CType(Me.txtMantenimiento.Text, Decimal)
        End If

        If (Me.txtInstalacion.Text = "") Then
            costoInstalacion = 0
        Else
            costoInstalacion = CType(Me.txtInstalacion.Text, Decimal)
        End If


        ' Example: 1,000 acquisition, 200 installation, 300 maintenance and 500 operation give
        ' 2,000.
        costoTotal = costoAdquisicion + costoInstalacion + costoMantenimiento + costoOperacional


        datosControl.TblEstudioAmenazaControl(0).idEstudioAmenazaControl = CType(Me.lblIdEstudioAmenazaControl.Text, Integer)
        ' The threat id comes from the label set on first load, because the idEstudioAmenaza field
        ' is empty on postbacks.
        datosControl.TblEstudioAmenazaControl(0).idEstudioAmenaza = CType(Me.lblIdEstudioAmenaza.Text, Integer)
        datosControl.TblEstudioAmenazaControl(0).costoAdquisicion = costoAdquisicion
        datosControl.TblEstudioAmenazaControl(0).costoInstalacion = costoInstalacion
        datosControl.TblEstudioAmenazaControl(0).costoMantenimiento = costoMantenimiento
        datosControl.TblEstudioAmenazaControl(0).costoOperacional = costoOperacional
        datosControl.TblEstudioAmenazaControl(0).costoTotControl = costoTotal

        Dim servicioControl As ISistemaGestionRiesgosEtapaCinco
        servicioControl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        Try
            ' After a successful save, the grid is rebound so it reflects the stored costs, and
            ' the save button stays hidden until the next request. ExceptionLogicaNegocio errors
            ' are shown in the error control; other exception types are not caught here.
            servicioControl.GuardarCostosControl(datosControl)
            Me.lblExitoControl.Text = "" & String.Format(GetGlobalResourceObject("Idioma", "lblExito")) & ""
            Me.lblExitoControl.Visible = True
            Me.btnGuardar.Visible = False
            Me.lblCostoTotal.Text = CStr(costoTotal)
            Me.cargarControles(CType(Me.lblIdEstudioAmenaza.Text, Integer))
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnGuardar.Visible = False
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Both ids were restored from their labels in Page_Load, so the listing page gets the same
        ' study and company.
        Response.Redirect("VerAmenazasAnalisisCostoBeneficio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    ''' <summary>
    ''' Sets the localized message and fails validation only when the acquisition text is not
    ''' numeric. Otherwise args.IsValid keeps its default value.
    ''' </summary>
    Protected Sub cvCostoAdquisicion_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCostoAdquisicion.ServerValidate
        If Not IsNumeric(Me.txtAdquisicion.Text) Then
            cvCostoAdquisicion.ErrorMessage = "" & String.Format(GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the acquisition validator, applied to the installation box.
    ''' </summary>
    Protected Sub cvCostoInstalacion_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCostoInstalacion.ServerValidate
        If Not IsNumeric(Me.txtInstalacion.Text) Then
            cvCostoInstalacion.ErrorMessage = "" & String.Format(GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule, applied to the operation cost box.
    ''' </summary>
    Protected Sub cvCostoOperacion_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCostoOperacion.ServerValidate
        If Not IsNumeric(Me.txtOperacion.Text) Then
            cvCostoOperacion.ErrorMessage = "" & String.Format(GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule, applied to the maintenance cost box.
    ''' </summary>
    Protected Sub cvCostoMantenimiento_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCostoMantenimiento.ServerValidate
        If Not IsNumeric(Me.txtMantenimiento.Text) Then
            cvCostoMantenimiento.ErrorMessage = "" & String.Format(GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
            args.IsValid = False
        End If
    End Sub

    Protected Sub gvDatosControl_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvDatosControl.RowDataBound
        ' Header and footer rows are skipped, because only data rows contain these labels.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)

            ' The text must match Boolean.TrueString ("True") exactly. Any other text, including
            ' empty, shows the "in study" status.
            If (lblSi.Text = Boolean.TrueString) Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTerminadoM"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEnEstudio"))
            End If


        End If
    End Sub


    ''' <summary>
    ''' Only the VERCONTROLES command is handled. Its CommandArgument must convert to the
    ''' idEstudioAmenazaControl integer.
    ''' </summary>
    Protected Sub gvDatosControl_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvDatosControl.RowCommand

        Dim servicio As ISistemaGestionRiesgosEtapaCuatro
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Try
            If (e.CommandName = "VERCONTROLES") Then

                idEstudioAmenazaControl = CType(e.CommandArgument, Integer)
                ' The id is stored in a label so that btnGuardar_Click can read it on a later
                ' postback.
                Me.lblIdEstudioAmenazaControl.Text = CStr(idEstudioAmenazaControl)
                Dim datosControl As DsEstudioAmenazaControl
                datosControl = servicio.ConsultarControlPorIdEstudioAmenazaControl(idEstudioAmenazaControl)
                Me.cargarCostosControl(datosControl)
                Me.mostrarElementosCostoControl()
                Dim lblControl, lblIdControl As Label
                ' The command source is assigned to a LinkButton, so the command must come from a
                ' LinkButton. Its NamingContainer is the grid row, which is searched for the id
                ' and description labels.
                Dim ButtonSender As LinkButton = e.CommandSource
                Dim rowSender As GridViewRow = ButtonSender.NamingContainer
                lblIdControl = CType(rowSender.FindControl("lblIdControl"), Label)
                lblControl = CType(rowSender.FindControl("lblDescripcionControl"), Label)
                ' Builds a caption of the form "<localized control word>: <id>-<description>" from
                ' the chosen row.
                Me.lblDatos.Text = GetGlobalResourceObject("Idioma", "lblControl") & ": " & lblIdControl.Text & "-" & lblControl.Text
                Me.lblDatos.Visible = True

            End If

        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

End Class
