' Shows and saves the recommendations for an operational event's analysis. On the first request it
' reads IdEmpresa and IdEventoOperativo from the request and fills the page through the Rero
' service: the company name, the event, threat and study labels, a grid of company positions, a
' grid of related controls, the recommendations text and a control-compliance radio list. The ids
' are kept in label text so that later postbacks can rebuild the fields. The Accept button checks
' the text length, then saves the recommendation and then the position selections, each reporting
' success or business errors. The Back button redirects with both ids.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

Public Class RecomendacionesAnalisisRERO
    Inherits BasePage

    ''' <summary>
    ''' These fields are not kept between requests; Page_Load refills idEmpresa and
    ''' idEventoOperativo from the id labels at the end of every request, and only
    ''' ConsultarSiProcesoTieneEstudio sets tieneEstudio.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim tieneEstudio As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of each request so only errors raised by this request's save calls
        ' are shown.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' A non-numeric value makes CType throw, and nothing here validates the query
                ' value first.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
                lblIdEmpresa.Text = CType(idEmpresa, String)
            End If

            ' If IdEmpresa was absent, idEmpresa is still 0 when passed to consultarCargos.
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = CType(Request.Params("IdEventoOperativo"), Integer)
                lblIdEventoOperativo.Text = CType(idEventoOperativo, String)
                consultarCargos(idEmpresa, idEventoOperativo)
                CargarRecomendaciones(idEventoOperativo)
                ConsultarControles(idEventoOperativo)
                ConsultarDatosEvento(idEventoOperativo)
                CargarDatosAmenaza(idEventoOperativo)
                ConsultarSiProcesoTieneEstudio(idEventoOperativo)
            End If
        End If
        ' Labels keep their text across postbacks, so this restores the ids before click handlers
        ' run; for example, lblIdEventoOperativo "15" gives idEventoOperativo 15 for
        ' btnVolver_Click.
        If lblIdEmpresa.Text <> "" Then idEmpresa = CType(lblIdEmpresa.Text, Integer)
        If lblIdEventoOperativo.Text <> "" Then idEventoOperativo = CType(lblIdEventoOperativo.Text, Integer)
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ConfEmp As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
        CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa = ConfEmp.CargarEmpresa(IdEmpresa)
        ' Reads row 0 without a count check, so an unknown company id throws here.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarDatosEvento(ByVal idEventoOperativo As Integer)
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
       CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
       Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Dim dsEventoOperativo As Com.Alvozo.LogicaNegocio.DsEventoOperativo
        dsEventoOperativo = Rero.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
        ' The resource text is used as the whole format string with no arguments; with resource
        ' "Evento", id 15 and description "Caida" the label reads "Evento: 15-Caida".
        lblDatosEvento.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblEvento"), String)) + ": " + CType(dsEventoOperativo.TblEventoOperativo.Item(0).idEventoOperativo, String) + "-" + dsEventoOperativo.TblEventoOperativo.Item(0).descripcionEvento
        Me.lblDatosEvento.Visible = True
        ' A null inactivo counts as active; only an explicit True makes the page read-only.
        If Not dsEventoOperativo.TblEventoOperativo.Item(0).IsinactivoNull AndAlso dsEventoOperativo.TblEventoOperativo.Item(0).inactivo Then
            InactivarControles()
        End If
    End Sub

    Protected Sub InactivarControles()
        Me.btnAceptar.Enabled = False
        Me.txtRecomendaciones.Enabled = False
        Me.gvListaCargos.Enabled = False
    End Sub


    ''' <summary>
    ''' Looks up the process linked to the event, then whether that process has a study; with no
    ''' linked process idProceso stays 0 and the study query still runs with 0. Returns the Boolean
    ''' as Object and shows the study label only when a study row exists.
    ''' </summary>
    Public Function ConsultarSiProcesoTieneEstudio(ByVal idEventoOperativo As Integer) As Object
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
       CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
       Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)
        Dim dsProceso As Com.Alvozo.LogicaNegocio.DsAnalisisEventoOperativo = Rero.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
        Dim idProceso As Integer
        If dsProceso.TblAnalisisEventoOperativo.Count > 0 Then
            idProceso = dsProceso.TblAnalisisEventoOperativo.Item(0).idProcesoEmpresa
        End If
        Dim DsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = Rero.ConsultarSiProcesoTieneEstudioSgr(idProceso)
        If DsEstudio.TblEstudio.Count > 0 Then
            tieneEstudio = True
            lblDatosEstudio.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblEstudio"), String)) + " " + CType(DsEstudio.TblEstudio.Item(0).idEstudio, String) + "-" + DsEstudio.TblEstudio.Item(0).nombreEstudio
            lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        Return tieneEstudio
    End Function

    Protected Sub CargarDatosAmenaza(ByVal idEventoOperativo As Integer)
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
        CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Dim dsAmenaza As Com.Alvozo.LogicaNegocio.DsAnalisisEventoOperativo
        dsAmenaza = Rero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        ' With no threat row the label is left as it was.
        If dsAmenaza.TblAnalisisEventoOperativo.Count > 0 Then
            Me.lblDatosAmenaza.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblAmenaza"), String)) + ": " + CType(dsAmenaza.TblAnalisisEventoOperativo.Item(0).idAmenaza, String) + "-" + dsAmenaza.TblAnalisisEventoOperativo.Item(0).descripcionAmenaza
            Me.lblDatosAmenaza.Visible = True
        End If
    End Sub

    Protected Sub consultarCargos(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer)
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
         CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEventoCargo


        ds = Rero.ConsultarCargosEmpresaAndRelacionConEvento(idEmpresa, idEventoOperativo)
        ' When empty, the grid is hidden and lblNoCargo gets the no-items text; this method does
        ' not change lblNoCargo's visibility.
        If ds.TblEventoCargo.Count > 0 Then
            gvListaCargos.DataSource = ds
            gvListaCargos.DataBind()
            gvListaCargos.Visible = True
        Else
            Me.gvListaCargos.Visible = False
            Me.lblNoCargo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblNoElemento"), String))
        End If

    End Sub

    Protected Sub CargarRecomendaciones(ByVal idEventoOperativo As Integer)
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
         CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Dim ds As Com.Alvozo.LogicaNegocio.DsEventoOperativo = Rero.ConsultarRecomendacionesPorEvento(idEventoOperativo)
        ' Assumes the event row exists; an empty table throws at Item(0).
        If Not ds.TblEventoOperativo.Item(0).IsrecomendacionesNull Then
            Me.txtRecomendaciones.Text = ds.TblEventoOperativo.Item(0).recomendaciones
        Else
            Me.txtRecomendaciones.Text = ""
        End If

        ' Maps the nullable cumpleControles to the radio values: False gives "1", True gives "2",
        ' null gives "3", and lblCumplimientoControles mirrors the same value.
        If Not ds.TblEventoOperativo.Item(0).IscumpleControlesNull Then
            If Not ds.TblEventoOperativo.Item(0).cumpleControles Then
                Me.lblCumplimientoControles.Text = "1"
                Me.rbtnControles.SelectedValue = CType(1, String)
            Else
                Me.lblCumplimientoControles.Text = "2"
                Me.rbtnControles.SelectedValue = CType(2, String)
            End If
        Else
            Me.lblCumplimientoControles.Text = "3"
            Me.rbtnControles.SelectedValue = CType(3, String)
        End If
    End Sub

    Protected Sub ConsultarControles(ByVal idEventoOperativo As Integer)
        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
         CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Dim ds As Com.Alvozo.LogicaNegocio.DsEventoControl = Rero.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
        ' Only the first table of the dataset decides whether the controls grid or the no-controls
        ' message is shown.
        If ds.Tables(0).Rows.Count <= 0 Then
            gvListaControles.Visible = False
            Me.lblNoControl.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblNoEventoControl"), String))
            lblNoControl.Visible = True
        Else
            Me.gvListaControles.DataSource = ds
            Me.gvListaControles.DataBind()
            gvListaControles.Visible = True
            lblNoControl.Visible = False
        End If
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Text longer than MaxLength blocks both saves; the resource message receives MaxLength as
        ' its first format argument.
        If Me.txtRecomendaciones.Text.Length > txtRecomendaciones.MaxLength Then
            lblMaximoCaracter.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtRecomendaciones.MaxLength)
            lblMaximoCaracter.Visible = True
        Else
            lblMaximoCaracter.Visible = False
            ' The recommendation is saved before the positions, and each save catches its own
            ' business exception, so a failure in the first does not stop the second; both write
            ' to the same success label.
            GuardarRecomendacion()
            GuardarCargos()
        End If
    End Sub

    Protected Sub GuardarCargos()
        Dim ds As New DsEventoCargo
        Dim chk As CheckBox
        Dim ix As Integer
        Dim lblCargo As Label
        Dim lblIdEventoCargo As Label

        ' A row is sent if it is checked now or already had a relation (lblIdEventoCargo not "0").
        ' For example, idEventoCargo "0" and unchecked is skipped, while idEventoCargo "7" and
        ' unchecked is sent with seleccionCargo False, so the service receives deselections as
        ' well as selections.
        For Each row As GridViewRow In gvListaCargos.Rows
            If row.RowType = DataControlRowType.DataRow Then

                chk = CType(row.FindControl("chkCargo"), CheckBox)
                lblCargo = CType(row.FindControl("lblIdCargo"), Label)
                lblIdEventoCargo = CType(row.FindControl("lblIdEventoCargo"), Label)
                If chk.Checked Or lblIdEventoCargo.Text <> "0" Then
                    ' The table starts empty, so ix always equals the index of the row just added,
                    ' and its fields are set through Item(ix).
                    ds.TblEventoCargo.AddTblEventoCargoRow(ds.TblEventoCargo.NewTblEventoCargoRow)
                    ' The event id comes from the label, which survives postbacks, rather than
                    ' from the field.
                    ds.TblEventoCargo.Item(ix).idEventoOperativo = CType(lblIdEventoOperativo.Text, Integer)
                    ds.TblEventoCargo.Item(ix).idCargo = CType(lblCargo.Text, Integer)
                    ds.TblEventoCargo.Item(ix).seleccionCargo = chk.Checked
                    ix += 1
                End If
            End If

        Next

        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
        CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)

        Try
            ' The service is called even when no row qualified, in which case it receives an empty
            ' table.
            Rero.GuardarRelacionCargosEvento(ds)

            Me.lblExito.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch exNeg As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exNeg)
        End Try

    End Sub

    Protected Sub GuardarRecomendacion()
        Dim dsEventoOperativo As New DsEventoOperativo
        dsEventoOperativo.TblEventoOperativo.AddTblEventoOperativoRow(dsEventoOperativo.TblEventoOperativo.NewTblEventoOperativoRow)
        dsEventoOperativo.TblEventoOperativo.Item(0).idEventoOperativo = CType(lblIdEventoOperativo.Text, Integer)
        ' Empty text is stored as an empty string rather than left null on the new row.
        If Me.txtRecomendaciones.Text <> "" Then
            dsEventoOperativo.TblEventoOperativo.Item(0).recomendaciones = txtRecomendaciones.Text
        Else
            dsEventoOperativo.TblEventoOperativo.Item(0).recomendaciones = ""
        End If


        Dim Rero As Com.Alvozo.LogicaNegocio.RERO.IRero = _
        CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        Com.Alvozo.LogicaNegocio.LocalizadorServicios.Rero), Com.Alvozo.LogicaNegocio.RERO.IRero)
        Try
            ' Only idEventoOperativo and recomendaciones are set on the row sent to the service.
            Rero.GuardarRecomendacion(dsEventoOperativo)

            Me.lblExito.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch expNeg As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(expNeg)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields restored at the end of Page_Load; if a label was empty, the value 0 is
        ' sent in the query string.
        Response.Redirect("PartesAnalisisEventoOperativo.aspx?IdEmpresa=" + CType(idEmpresa, String) + _
                          "&IdEventoOperativo=" + CType(idEventoOperativo, String))
    End Sub

    Protected Sub gvListaCargos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCargos.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkCargo"), CheckBox)
            Dim lblIdEventoCargo As Label = CType(e.Row.FindControl("lblIdEventoCargo"), Label)
            ' Positions already related to the event start checked, which pairs with the rule in
            ' GuardarCargos that still sends such rows when they are unchecked.
            If lblIdEventoCargo.Text <> "0" Then chk.Checked = True

        End If
    End Sub

End Class
