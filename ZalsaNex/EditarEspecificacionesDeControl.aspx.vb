' Edits how one control of a risk study is put in place. On the first load it reads IdEmpresa and
' IdEstudioControl from the request and finds the study and control ids. It then fills the control
' grid, the area list and any saved specification, and shows the company and study names. The ids
' are kept in label text, so on each later postback Page_Load rebuilds the integer fields from
' those labels before any click handler runs. Picking an area fills the position list, and saving
' packs every form value into one row for the stage-five service, whose returned id makes later
' saves on this page updates.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class EditarEspecificacionesDeControl
    Inherits BasePage

    ''' <summary>
    ''' These fields do not survive between requests; Page_Load sets them again from the labels on
    ''' every request, so the redirect handlers can build their query strings.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEstudioControl As Integer
    Dim idControl As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each request first hides the error panel and the modify and cancel buttons; a successful
        ' save in guardarEspecificacion is what shows the modify button again.
        ucErroresLN.Visible = False
        btnCancelar.Visible = False
        btnModificar.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request returns a string, and the assignment converts it to Integer, so a
                ' non-numeric value fails here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
            End If
            ' The order of the calls below matters: obtenerIdentificadores fills lblIdEstudio and
            ' lblIdControl, and the following calls read those labels. Without IdEstudioControl in
            ' the request, nothing is loaded.
            If Not IsNothing(Request("IdEstudioControl")) Then
                idEstudioControl = Request("IdEstudioControl")
                lblIdEstudioControl.Text = idEstudioControl
                'Obtener el idControl para consultar el control Id por el idEstudioControl
                obtenerIdentificadores(idEstudioControl)
                'cargar datos del estudio
                cargarDatosControl(CInt(lblIdControl.Text))
                'Cargar areas
                cargarAreas(CInt(lblIdEstudio.Text))
                'Cargar especificaciones del control si las hay
                consultarEspecificacionesDelControl(idEstudioControl)
                'Llenar label con nombre de empresa
                obtenerNombreEmpresaAndEstudio(CInt(lblIdEstudio.Text))
            End If
        End If

        ' This runs on postbacks too, so handlers such as btnVolver_Click get the ids back from
        ' label text; an empty label leaves its field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudioControl.Text <> "" Then
            idEstudioControl = CInt(lblIdEstudioControl.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdControl.Text <> "" Then
            idControl = CInt(lblIdControl.Text)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' The code reads only the first row of the study table, so it expects the service to
        ' return at least one row for the id.
        Dim dsEstudio As DsEstudio = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub obtenerIdentificadores(ByVal idEstudioControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' This turns the study-control link id into its study id and control id, and the rest of
        ' the page reads them from the labels set here.
        Dim dsIdentificadores As DsEstudioControl = servicio.ConsultarIdentificadoresDeEstudioAndControl(idEstudioControl)

        lblIdEstudio.Text = dsIdentificadores.TblEstudioControl(0).idEstudio
        lblIdControl.Text = dsIdentificadores.TblEstudioControl(0).idControl
    End Sub

    Protected Sub cargarDatosControl(ByVal idControl As Integer)
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsControl = servicio.ConsultarControlPorIdControl(idControl)
        ' The grid is bound to the whole dataset returned for the control, for display only;
        ' nothing from it is read back when saving.
        gvDatosControl.DataSource = ds
        gvDatosControl.DataBind()
    End Sub

    Protected Sub cargarAreas(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsEstudioArea = servicio.ConsultarAreasPorIdEstudio(idEstudio)

        drpAreas.DataSource = ds
        ' The list shows the area name, but its value is idEstudioArea, the id linking the area to
        ' the study, not the area id itself. The empty entry added next lets no area be chosen.
        drpAreas.DataTextField = ds.TblEstudioArea.nombreAreaColumn.ColumnName
        drpAreas.DataValueField = ds.TblEstudioArea.idEstudioAreaColumn.ColumnName
        drpAreas.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreas)
    End Sub

    Protected Sub cargarCargo()
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim servicioTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsArea As DsEstudioArea
        ' This expects a non-empty selected value, because the value is converted to Integer. The
        ' study-area id is first turned into the base area id, which the position lookup needs.
        Dim idEstudioArea As Integer = drpAreas.SelectedValue

        dsArea = servicioTres.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)

        ' The base area id is kept in lblIdArea, and the position query reads it back from there.
        lblIdArea.Text = dsArea.TblEstudioArea(0).idArea

        Dim ds As DsCargo = servicio.ConsultarCargoPoridArea(CInt(lblIdArea.Text))

        drpCargo.DataSource = ds
        drpCargo.DataTextField = ds.TblCargo.nombreCargoColumn.ColumnName
        drpCargo.DataValueField = ds.TblCargo.idCargoColumn.ColumnName
        drpCargo.DataBind()
        WebCambios.adicionaVacioADropDown(drpCargo)
    End Sub

    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreas.SelectedIndexChanged
        ' Every area change reloads the position list, so a position chosen earlier is replaced by
        ' the new list and its empty entry.
        cargarCargo()
    End Sub

    Protected Sub consultarEspecificacionesDelControl(ByVal idEstudioControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim ds As DsAreaImplantaControl = servicio.ConsultarEspecificacionesDelControl(idEstudioControl)

        ' Only the first specification row is used. With no row the form stays blank and
        ' lblIdImplantacionControl stays empty, so a save creates a new record.
        If ds.TblAreaImplantaControl.Count > 0 Then
            lblIdImplantacionControl.Text = ds.TblAreaImplantaControl(0).idImplantacionControl
            txtAccionesC.Text = ds.TblAreaImplantaControl(0).accionesCorrectivas
            txtCriterioA.Text = ds.TblAreaImplantaControl(0).criterioActivacion
            txtEvidencias.Text = ds.TblAreaImplantaControl(0).evidenciaActivacion
            txtMensaje.Text = ds.TblAreaImplantaControl(0).mensajeActivacion
            txtPuntoActivacion.Text = ds.TblAreaImplantaControl(0).puntoInstalacion
            ' When the stored date equals WebCambios.ObtenerFechaNula, the date box is left empty;
            ' the save code writes that same value back when the box is empty.
            If ds.TblAreaImplantaControl(0).fechaDefinicion <> WebCambios.ObtenerFechaNula Then
                txtFecha.Text = WebCambios.ObtenerFechaComoCadenaSinHora(ds.TblAreaImplantaControl(0).fechaDefinicion)
            End If

            If ds.TblAreaImplantaControl(0).IsidEstudioAreaNull Then
                drpAreas.SelectedValue = ""
            Else
                ' The area has to be selected before cargarCargo runs, because cargarCargo reads
                ' drpAreas.SelectedValue; the position can only be selected after its list is
                ' filled.
                drpAreas.SelectedValue = ds.TblAreaImplantaControl(0).idEstudioArea
                cargarCargo()
            End If
            If ds.TblAreaImplantaControl(0).IsidCargoNull Then
                drpCargo.SelectedValue = ""
            Else
                drpCargo.SelectedValue = ds.TblAreaImplantaControl(0).idCargo
            End If
        End If

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Page.IsValid includes cvValidadorFecha; when it fails, nothing is saved and only the
        ' date-format label is shown.
        If Me.Page.IsValid Then
            guardarEspecificacion()
        Else
            lblFormatoFecha.Visible = True
        End If
    End Sub

    Protected Sub guardarEspecificacion()
        Dim servicio As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim ds As DsAreaImplantaControl = New DsAreaImplantaControl()

        ' One new row is built and sent whole. An empty id, area, position or date is sent as 0 or
        ' the null date. For example, a first save with no area chosen sends idImplantacionControl
        ' 0 and idEstudioArea 0.
        ds.TblAreaImplantaControl.AddTblAreaImplantaControlRow(ds.TblAreaImplantaControl.NewTblAreaImplantaControlRow)
        'Se esta modificando
        If lblIdImplantacionControl.Text <> "" Then
            ds.TblAreaImplantaControl(0).idImplantacionControl = CInt(lblIdImplantacionControl.Text)
        Else
            ds.TblAreaImplantaControl(0).idImplantacionControl = 0
        End If
        'if del area
        If drpAreas.SelectedValue <> "" Then
            ds.TblAreaImplantaControl(0).idEstudioArea = CInt(drpAreas.SelectedValue)
        Else
            ds.TblAreaImplantaControl(0).idEstudioArea = 0
        End If
        'if del cargo
        If drpCargo.SelectedValue <> "" Then
            ds.TblAreaImplantaControl(0).idCargo = CInt(drpCargo.SelectedValue)
        Else
            ds.TblAreaImplantaControl(0).idCargo = 0
        End If
        'if del la fecha
        If txtFecha.Text <> "" Then
            ds.TblAreaImplantaControl(0).fechaDefinicion = WebCambios.ObtenerCadenaComoFechaSinHora(txtFecha.Text)
        Else
            ds.TblAreaImplantaControl(0).fechaDefinicion = WebCambios.ObtenerFechaNula
        End If

        ' The study-control id comes from the label, not from the field, so it is the one loaded
        ' on the first request.
        ds.TblAreaImplantaControl(0).idEstudioControl = CInt(lblIdEstudioControl.Text)
        ds.TblAreaImplantaControl(0).puntoInstalacion = txtPuntoActivacion.Text
        ds.TblAreaImplantaControl(0).criterioActivacion = txtCriterioA.Text
        ds.TblAreaImplantaControl(0).mensajeActivacion = txtMensaje.Text
        ds.TblAreaImplantaControl(0).accionesCorrectivas = txtAccionesC.Text
        ds.TblAreaImplantaControl(0).evidenciaActivacion = txtEvidencias.Text
        Try
            ' The service returns the saved id. Keeping it in the label makes a second save on
            ' this page update the same record instead of adding another.
            lblIdImplantacionControl.Text = servicio.GuardarEspecificacionesDeControl(ds)

            ' A successful save shows the localized success text from the global resource Idioma
            ' and replaces the save button with the modify button.
            lblExito.Text = String.Format(MyBase.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnModificar.Visible = True
            btnCancelar.Visible = True
            btnGuardar.Visible = False
            btnCancelar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ' Business-logic errors are listed in the error user control, and the save button
            ' stays available so the user can correct the form and try again.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnCancelar.Visible = True
        End Try

    End Sub

    Protected Sub cvValidadorFecha_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFecha.ServerValidate
        ' The date text is checked with the same WebCambios date-only format that
        ' guardarEspecificacion uses to parse it.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)

    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' A fresh GET of this page rebuilds the form from the stored specification with the
        ' current ids.
        Response.Redirect("EditarEspecificacionesDeControl.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudioControl=" + idEstudioControl.ToString())
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The return address is taken from the session value paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' This goes back to the list of the study's controls, using the ids restored in Page_Load.
        Response.Redirect("ListarControlesDelEstudio.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString())
    End Sub

    Protected Sub btnSeleccionarFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFecha.Click
        ' The calendar stays hidden until it is asked for, and picking a date hides it again.
        cdFecha.Visible = True
    End Sub

    Protected Sub cdFecha_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFecha.SelectionChanged
        ' The chosen date is converted to text and placed in the box that the validator and the
        ' save code read.
        txtFecha.Text = cdFecha.SelectedDate
        cdFecha.Visible = False
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The report is limited to the same company, study and study-control ids.
        Response.Redirect("../Reportes/Etapa5/ReporteEspecificacionDeControles.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString() + "&IdEstudioControl=" + idEstudioControl.ToString())
    End Sub

End Class
