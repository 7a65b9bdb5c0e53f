Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class SeleccionControlesAsociadosAEvento
    Inherits BasePage

    ''' <summary>
    ''' The hidden labels in this group are the page's memory across postbacks. Their text is kept
    ''' by view state, while the Private integer fields below are rebuilt from them on every
    ''' request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEventoOperativo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelacionAmenazaEvento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblDatosEvento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDatosAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoControl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblBuscar As Global.System.Web.UI.WebControls.Label
    Protected WithEvents rblCriterio As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents rfvTipoBusqueda As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblSeleccionCriterio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtCriterio As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnBuscar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents lblNoAmenazaControl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblCodigoNoValido As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaControles As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnMantenimientoControl As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAceptar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields are lost with the page instance after each request. Page_Load sets them from
    ''' the labels before any click handler runs, so the handlers can read them directly.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Private idAmenaza As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden again at the start of every request, so a message stays
        ' visible only for the request whose handler turned it on.
        ucErroresLN.Visible = False
        ' The query string is read only on the first GET. On postbacks the ids come back through
        ' the labels' view state rather than the URL.
        If IsPostBack = False Then
            If IsNothing(Request.Params("IdEmpresa")) = False Then
                Me.lblIdEmpresa.Text = Request.Params("IdEmpresa")
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If
            If IsNothing(Request.Params("IdEventoOperativo")) = False Then
                'Pasar como dato la idEvento
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
                ' This first load also decides the initial grid contents. It uses the threat
                ' linked to the event and preselects the "relacion" search criterion when matches
                ' exist.
                RealizarConsultaSegunRelacionConAmenaza(CInt(lblIdEventoOperativo.Text))
            End If

        End If
        ' The fields are set again on every request, postbacks included. An empty label leaves the
        ' field at 0, and CInt throws if a label holds non-numeric text.
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdAmenaza.Text <> "" Then
            idAmenaza = CInt(lblIdAmenaza.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servLN As IConfiguracionEmpresa
        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dtsEmpresa As DsEmpresa
        dtsEmpresa = servLN.CargarEmpresa(IdEmpresa)
        ' This reads row 0 without a count check, so it expects the company id to return at least
        ' one row.
        lblNombreEmpresa.Text = dtsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    'Cuando se relaciona la amenaza con el evento pero aun no relaciona el control con la amenaza
    Protected Sub RealizarConsultaSegunRelacionConAmenaza(ByVal idEventoOperativo As Integer)
        Dim servLN As IRero
        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        'Se carga la Amenaza
        Dim dsAE As DsAnalisisEventoOperativo
        dsAE = servLN.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        ' When the event has a linked threat, the threat id goes into lblIdAmenaza for later
        ' requests, and the label text is built as "caption: id-description".
        If dsAE.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdAmenaza.Text = CStr(dsAE.TblAnalisisEventoOperativo(0).idAmenaza)
            lblDatosAmenaza.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblAmenaza"))) & ": " & CStr(dsAE.TblAnalisisEventoOperativo(0).idAmenaza) & "-" & dsAE.TblAnalisisEventoOperativo(0).descripcionAmenaza
        End If

        Dim dsEventoControl As DsEventoControl

        ' CInt here needs lblIdAmenaza to already hold a number, which on first load depends on
        ' the lookup above having returned a row.
        dsEventoControl = servLN.ConsultarRelacionAmenazaControlParaRero(idEventoOperativo, CInt(lblIdAmenaza.Text))

        ' Either the grid or the "no existe" message is shown, never both, so the two visibility
        ' flags are always set together.
        If dsEventoControl.Tables(0).Rows.Count <= 0 Then
            gvListaControles.Visible = False

            lblNoAmenazaControl.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoAmenazaControl.Visible = True
        Else
            gvListaControles.DataSource = dsEventoControl
            gvListaControles.DataBind()
            gvListaControles.Visible = True
            lblNoAmenazaControl.Visible = False
            ' Preselecting "relacion" makes a later Buscar click rerun this same relation query
            ' unless the user changes the criterion.
            rblCriterio.SelectedValue = "relacion"
        End If

    End Sub
    'Cuando hay valores relacionados entre el evento y el control pero no se relacion la amenaza
    Protected Sub CargarRelacionControlesEvento(ByVal idEventoOperativo As Integer)
        Dim servLN As IRero
        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Dim dsEventoControl As DsEventoControl

        dsEventoControl = servLN.ConsultarControlesRelacionadosConEvento(idEventoOperativo)

        ' When nothing is found, the message goes into lblDatosEvento, but the visibility flag
        ' that is set is lblNoControl's.
        If dsEventoControl.TblEventoControl.Count > 0 Then
            gvListaControles.DataSource = dsEventoControl
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Else
            lblDatosEvento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEventoSinControles")))
            lblNoControl.Visible = True
        End If
    End Sub

    'Cuando hay relaciones entre el evento, el control y la amenaza
    Protected Sub CargarControlesAsociadosAmenaza(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer)
        Dim servLN As IRero
        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Dim dsEventoControl As DsEventoControl
        ' This query is narrowed by threat, study and event together. The empty case sets the same
        ' labels as CargarRelacionControlesEvento, using a different resource text.
        dsEventoControl = servLN.ConsultarControlesRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)

        If dsEventoControl.TblEventoControl.Count > 0 Then
            gvListaControles.DataSource = dsEventoControl
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Else
            lblDatosEvento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEventoAmenazaSinControles")))
            lblNoControl.Visible = True
        End If
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' The grid is hidden before branching, so a criterion other than the two handled values
        ' leaves the grid hidden and shows nothing.
        gvListaControles.Visible = False
        Dim servLN As IRero
        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim chChoiceRero As New Label
        If rblCriterio.SelectedValue = "relacion" Then
            Dim dsEventoControl As DsEventoControl
            ' idEmpresa and idAmenaza are read again from the labels. idEventoOperativo is not,
            ' and keeps the value Page_Load gave it.
            idEmpresa = CInt(lblIdEmpresa.Text)
            idAmenaza = CInt(lblIdAmenaza.Text)
            dsEventoControl = servLN.ConsultarRelacionAmenazaControlParaRero(idEventoOperativo, idAmenaza)

            If dsEventoControl.Tables(0).Rows.Count <= 0 Then
                gvListaControles.Visible = False

                lblNoAmenazaControl.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                lblNoAmenazaControl.Visible = True
            Else
                gvListaControles.DataSource = dsEventoControl
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                lblNoAmenazaControl.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim dsEventoControl As DsEventoControl
            Try
                ' An empty search text produces a single business error. It is loaded into
                ' ucErroresLN and thrown only to reach the Catch, which shows the control and ends
                ' the handler before any service call. Any other exception inside this Try takes
                ' the same path.
                If txtCriterio.Text = "" Then
                    Dim exception As New ExceptionLogicaNegocio
                    Dim objError As ErrorLogicaNegocio
                    objError = New ErrorLogicaNegocio
                    objError.Descripcion = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblCriterio")))
                    exception.agregarError(objError)
                    ucErroresLN.llenarErrores(exception)
                    Throw exception
                End If
            Catch ex As Exception
                ucErroresLN.Visible = True
                Return
            End Try

            Dim descripcion As String = txtCriterio.Text
            ' The description search is scoped by the event and company ids that Page_Load
            ' restored from the labels.
            dsEventoControl = servLN.BuscarDatosControlPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcion)

            If dsEventoControl.Tables(0).Rows.Count <= 0 Then
                gvListaControles.Visible = False
                lblNoAmenazaControl.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                lblNoAmenazaControl.Visible = True
            Else
                chChoiceRero.Text = CStr(0)
                gvListaControles.DataSource = dsEventoControl
                gvListaControles.DataBind()


                gvListaControles.Visible = True
                lblNoAmenazaControl.Visible = False
            End If
        End If
    End Sub
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim servLN As IRero
        Dim chChoice As CheckBox
        Dim dsEventoControl As New DsEventoControl
        Dim intCont As Integer
        Dim lblIdControl As Label
        Dim lblIdEventoControl As Label
        Dim row As GridViewRow
        ' Each grid data row is turned into at most one dataset row. A row is included when its
        ' box is checked or when it already has a saved relation (lblIdEventoControl not "0"). An
        ' existing relation whose box was unchecked is therefore still sent, with seleccionControl
        ' False. Example: row A new and checked, row B relation id 15 and unchecked, row C id "0"
        ' and unchecked. Two rows are sent: A with True and B with False.
        For Each row In gvListaControles.Rows
            If row.RowType = DataControlRowType.DataRow Then
                ' FindControl returns Object and is assigned without a cast. The row template must
                ' contain controls with these exact ids and types.
                chChoice = row.FindControl("chkControl")
                lblIdControl = row.FindControl("lblIdControl")
                lblIdEventoControl = row.FindControl("lblIdEventoControl")
                If chChoice.Checked Or lblIdEventoControl.Text <> "0" Then

                    ' intCont always equals the number of rows added so far, so
                    ' TblEventoControl(intCont) is the row just appended.
                    dsEventoControl.TblEventoControl.AddTblEventoControlRow(dsEventoControl.TblEventoControl.NewTblEventoControlRow())
                    dsEventoControl.TblEventoControl(intCont).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
                    dsEventoControl.TblEventoControl(intCont).idControl = CInt(lblIdControl.Text)
                    dsEventoControl.TblEventoControl(intCont).seleccionControl = chChoice.Checked

                    intCont += 1
                End If
            End If
        Next
        ' The threat id is written only on the first dataset row, and only when at least one row
        ' qualified and the threat label is not empty.
        If lblIdAmenaza.Text <> "" AndAlso dsEventoControl.TblEventoControl.Count > 0 Then
            dsEventoControl.TblEventoControl(0).idAmenaza = CInt(lblIdAmenaza.Text)
        End If

        servLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            ' The dataset goes to the service even when it has no rows. On success the page swaps
            ' Aceptar for Volver. Only ExceptionLogicaNegocio is caught here, so other exceptions
            ' propagate.
            servLN.GuardarRelacionControlesEvento(dsEventoControl)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnAceptar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    Protected Sub btnMantenimientoControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoControl.Click
        ' The event and threat ids come from the fields restored in Page_Load, so they reflect the
        ' labels' state on this postback.
        Response.Redirect("EditarControlRERO.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdAmenaza=" & idAmenaza)
    End Sub

    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        'aca valido los checked si ya tiene todos los controles relacionados
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkControl As CheckBox = CType(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblIdEventoControl As Label = CType(e.Row.FindControl("lblIdEventoControl"), Label)
            If lblIdEventoControl.Text <> "0" Then
                chkControl.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The return URL carries the event id and the company id from its label, and leads back to
        ' the event analysis page.
        Response.Redirect("AnalisisEventoOperativo.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)

    End Sub

End Class
