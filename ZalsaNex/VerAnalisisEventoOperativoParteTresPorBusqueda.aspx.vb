' Read-only page that shows part three of an operational event analysis, opened from a search. On
' first load it reads identifiers from the request, keeps them in labels, and uses the consulted
' event id to fill the grids and labels from the RERO service: company, positions,
' recommendations, controls, event, threat and study. On every request, postbacks included,
' Page_Load copies those label texts back into the integer fields. The fields do not survive
' between requests, and the back button builds its return URL from them.
' consultarIdentificadorEmpresa must run before consultarCargos, because consultarCargos reads the
' company id from the label that consultarIdentificadorEmpresa fills.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <resumen>
''' Página que administra el aspx VerAnalisisEventoOperativoParteTresPorBusqueda
''' </resumen>
Public Class VerAnalisisEventoOperativoParteTresPorBusqueda
    Inherits BasePage

#Region "Atributos"
    ''' <summary>
    ''' Per-request values that start at zero on each request and are refilled from the hidden
    ''' labels at the end of Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idAmenaza As Integer
    Dim idEventoOperativoConsulta As Integer
    ''' <summary>
    ''' Set only by ConsultarSiProcesoTieneEstudio, which runs only on first load, so on postbacks
    ''' this stays False.
    ''' </summary>
    Dim tieneEstudio As Boolean
#End Region

#Region "Métodos"

#Region "Eventos"

    ''' <resumen>
    ''' Método que administra las acciones al cargar la página.
    ''' </resumen>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Runs on every request, so the error control starts hidden each time.
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            ' Request(...) looks through the query string, form, cookies and server variables;
            ' CInt throws if the text is not numeric.
            If Not IsNothing(Request("IdAmenaza")) Then
                idAmenaza = CInt(Request("IdAmenaza"))
                lblIdAmenaza.Text = idAmenaza
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = CInt(Request("IdEventoOperativo"))
                ' consultarIdentificadorEmpresa already writes lblIdEmpresa and lblNombreEmpresa
                ' itself; this assignment stores the same text again.
                lblIdEmpresa.Text = consultarIdentificadorEmpresa(idEventoOperativo)
                ' Keeps the raw request text rather than the parsed integer; Page_Load converts it
                ' back on later requests.
                lblIdEventoOperativo.Text = Request("IdEventoOperativo")
            End If

            If Not IsNothing(Request.Params("IdEventoOperativoConsulta")) Then
                idEventoOperativoConsulta = CInt(Request.Params("IdEventoOperativoConsulta"))
                lblIdEventoOperativoConsulta.Text = idEventoOperativoConsulta

                ' The company id comes from the label filled in the IdEventoOperativo branch
                ' above, converted implicitly to Integer.
                consultarCargos(lblIdEmpresa.Text, idEventoOperativoConsulta)

                ' Every lookup below uses the consulted event id, not IdEventoOperativo.
                CargarRecomendaciones(idEventoOperativoConsulta)
                ConsultarControles(idEventoOperativoConsulta)
                ConsultarDatosEvento(idEventoOperativoConsulta)
                CargarDatosAmenaza(idEventoOperativoConsulta)
                ConsultarSiProcesoTieneEstudio(idEventoOperativoConsulta)
            End If
        End If

        ' Restores the fields from the labels with implicit string-to-Integer conversions; an
        ' empty label leaves the field at zero.
        If lblIdEventoOperativoConsulta.Text <> "" Then
            idEventoOperativoConsulta = lblIdEventoOperativoConsulta.Text
        End If
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = lblIdEventoOperativo.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdAmenaza.Text <> "" Then
            idAmenaza = lblIdAmenaza.Text
        End If
    End Sub

    ''' <resumen>
    ''' Método que carga los datos del evento operativo.
    ''' </resumen>
    Protected Sub ConsultarDatosEvento(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        ' The event is read from row 0 without checking the count, so an empty result throws here.
        Dim dsDatosEvento As DsEventoOperativo = objRero.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)

        ' Produces text such as "<resource text>: 12-Description".
        lblDatosEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEvento")) & ": " _
                          & dsDatosEvento.TblEventoOperativo(0).idEventoOperativo _
                          & "-" _
                          & dsDatosEvento.TblEventoOperativo(0).descripcionEvento
        lblDatosEvento.Visible = True
    End Sub

    ''' <resumen>
    ''' Consulta si el proceso tiene estudio.
    ''' </resumen>
    Public Function ConsultarSiProcesoTieneEstudio(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim idProceso As Integer
        ' If no analysis row exists, idProceso stays 0 and the study lookup below runs with 0.
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo = objRero.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            idProceso = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idProcesoEmpresa
        End If
        Dim dsEstudio As DsEstudio = objRero.ConsultarSiProcesoTieneEstudioSgr(idProceso)
        ' Only the first study row is shown; when there is none, lblDatosEstudio keeps its markup
        ' state.
        If dsEstudio.TblEstudio.Count > 0 Then
            tieneEstudio = True
            lblDatosEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEstudio")) & " " _
            & dsEstudio.TblEstudio(0).idEstudio _
            & "-" _
            & dsEstudio.TblEstudio(0).nombreEstudio
            lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        ' Page_Load ignores this return value; the result lives in tieneEstudio and in the label.
        Return tieneEstudio
    End Function

    ''' <resumen>
    ''' Método que carga la amenaza relacionada con el evento operativo.
    ''' </resumen>
    Protected Sub CargarDatosAmenaza(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAmenaza As DsAnalisisEventoOperativo = objRero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        ' With no threat row, lblDatosAmenaza keeps its markup visibility and text.
        If dsAmenaza.TblAnalisisEventoOperativo.Count > 0 Then
            lblDatosAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenaza")) & ": " _
                                                 & dsAmenaza.TblAnalisisEventoOperativo(0).idAmenaza _
                                                 & "-" _
                                                 & dsAmenaza.TblAnalisisEventoOperativo(0).descripcionAmenaza
            lblDatosAmenaza.Visible = True
        End If
    End Sub

    ''' <resumen>
    ''' Método que consulta el identificador de la empresa a la que pertenece el evento operativo.
    ''' </resumen>
    Protected Function consultarIdentificadorEmpresa(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo = objRero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            ' Writes the label directly, so the caller's assignment of the return value only
            ' repeats it.
            lblIdEmpresa.Text = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idEmpresa
            CargarNombreEmpresa(lblIdEmpresa.Text)

        End If
        ' When no row is found, this returns whatever the label already held, which is empty on
        ' first load.
        Return lblIdEmpresa.Text
    End Function

    ''' <resumen>
    ''' Método que carga el nombre de la empresa.
    ''' </resumen>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim proveedorDatosEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresas As DsEmpresa = proveedorDatosEmpresa.CargarEmpresa(idEmpresa)
        ' Reads row 0 without a count check, so a missing company throws.
        lblNombreEmpresa.Text = empresas.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <resumen>
    ''' Método que consulta los cargos.
    ''' </resumen>
    Protected Sub consultarCargos(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventoCargo As DsEventoCargo = objRero.ConsultarCargosEmpresaAndRelacionConEvento(idEmpresa, idEventoOperativo)
        ' A non-empty result binds the typed dataset; the grid uses its first table.
        If dsEventoCargo.TblEventoCargo.Count > 0 Then
            gvListaCargos.DataSource = dsEventoCargo
            gvListaCargos.DataBind()
            gvListaCargos.Visible = True
        Else
            gvListaCargos.Visible = False
            ' Sets the message text only; lblNoCargo's visibility is left as the markup defines
            ' it.
            lblNoCargo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoElemento"))
        End If
    End Sub

    ''' <resumen>
    ''' Método que carga las recomendaciones.
    ''' </resumen>
    Protected Sub CargarRecomendaciones(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventoOperativo As DsEventoOperativo = objRero.ConsultarRecomendacionesPorEvento(idEventoOperativo)

        ' Assumes the event row exists; a null recommendation shows as an empty text box.
        If Not dsEventoOperativo.TblEventoOperativo(0).IsrecomendacionesNull Then
            txtRecomendaciones.Text = dsEventoOperativo.TblEventoOperativo(0).recomendaciones
        Else
            txtRecomendaciones.Text = ""
        End If

        ' Maps the nullable flag to a radio value, and the label mirrors it: False gives 1, True
        ' gives 2, null gives 3.
        If Not dsEventoOperativo.TblEventoOperativo(0).IscumpleControlesNull Then

            If Not dsEventoOperativo.TblEventoOperativo(0).cumpleControles Then
                lblCumplimientoControles.Text = "1"
                rbtnControles.SelectedValue = 1
            Else
                lblCumplimientoControles.Text = "2"
                rbtnControles.SelectedValue = 2

            End If
        Else
            lblCumplimientoControles.Text = "3"
            rbtnControles.SelectedValue = 3
        End If

    End Sub

    ''' <resumen>
    ''' Método para consultar los controles.
    ''' </resumen>
    Protected Sub ConsultarControles(ByVal idEventoOperativo As Integer)
        Dim objRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventoControl As DsEventoControl = objRero.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
        ' Checks the first table generically; zero rows hide the grid and show the "no controls"
        ' message instead.
        If dsEventoControl.Tables(0).Rows.Count <= 0 Then
            gvListaControles.Visible = False
            lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoEventoControl"))
            lblNoControl.Visible = True
        Else
            gvListaControles.DataSource = dsEventoControl
            gvListaControles.DataBind()
            gvListaControles.Visible = True
            lblNoControl.Visible = False
        End If
    End Sub

    ''' <resumen>
    ''' Método que regresa a la página de partes del análisis.
    ''' </resumen>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the fields restored in Page_Load, so postbacks still carry the ids. For example,
        ' consulted 7, event 5 and no threat give
        ' "...?IdEventoOperativoConsulta=7&IdEventoOperativo=5&IdAmenaza=0". Redirect also ends
        ' the current response.
        Response.Redirect("PartesAnalisisREROPorBusqueda.aspx?IdEventoOperativoConsulta=" & idEventoOperativoConsulta & "&IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza)
    End Sub

    ''' <summary>
    ''' Marks the positions already linked to the event. Only data rows are handled; a hidden id of
    ''' "0" means not linked, so "0" leaves the box unchecked and "14" checks it.
    ''' </summary>
    Protected Sub gvListaCargos_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaCargos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkCargo As CheckBox = CType(e.Row.FindControl("chkCargo"), CheckBox)
            Dim lblIdEventoCargo As Label = CType(e.Row.FindControl("lblIdEventoCargo"), Label)
            If lblIdEventoCargo.Text <> "0" Then
                chkCargo.Checked = True
            End If
        End If
    End Sub

#End Region

#End Region

End Class
