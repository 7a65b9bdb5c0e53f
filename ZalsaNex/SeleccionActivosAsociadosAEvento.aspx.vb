Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos.Modelo
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.AccesoDatos
Imports System.Web.UI.WebControls

''' <summary>
''' Lets a user choose which of a company's assets are related to an operational event, and saves
''' those choices. On the first request it reads IdEventoOperativo and IdEmpresa from the request
''' into labels, shows the company name and fills the asset grid. Because the labels keep their text
''' across postbacks, every Page_Load copies them back into the idEmpresa and idEventoOperativo
''' fields, which the search and navigation handlers then use. Row binding pre-checks assets that
''' are already related. A search replaces the grid with the matching assets, and Aceptar saves
''' every row of the grid as it currently stands.
''' </summary>
Public Class SeleccionActivosAsociadosAEvento
    Inherits BasePage

    ''' <summary>
    ''' Both fields are rebuilt from the labels on every request and stay 0 when a label is empty.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
#Region "Variebles Para los controles"

    Protected WithEvents lblIdEmpresa As Label
    Protected WithEvents lblIdEventoOperativo As Label
    Protected WithEvents lblIdAmenaza As Label
    Protected WithEvents lblIdEstudio As Label
    Protected WithEvents lblRuta As Label
    Protected WithEvents lblNomEmpresa As Label
    Protected WithEvents lblNombreEmpresa As Label
    Protected WithEvents lblPaso As Label
    Protected WithEvents lblTituloPaso As Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblDatosEvento As Label
    Protected WithEvents lblBuscar As Label
    Protected WithEvents rblCriterio As RadioButtonList
    Protected WithEvents rfvTipoBusqueda As RequiredFieldValidator
    Protected WithEvents lblSeleccionCriterio As Label
    Protected WithEvents txtCriterio As TextBox
    Protected WithEvents btnBuscar As Button
    Protected WithEvents rfvBusqueda As RequiredFieldValidator
    Protected WithEvents lblBusqueda As Label
    Protected WithEvents lblNoActivo As Label
    Protected WithEvents lblCodigoNoValido As Label
    Protected WithEvents lblExito As Label
    Protected WithEvents gvListaActivos As GridView
    Protected WithEvents btnMantenimientoActivo As Button
    Protected WithEvents btnAceptar As Button
    Protected WithEvents btnVolver As Button

#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not Page.IsPostBack Then
            ' The event id is stored before the company branch because the asset load below reads
            ' it back from its label.
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
            End If
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                lblIdEmpresa.Text = Request.Params("IdEmpresa")
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
                CargarActivosDeEmpresa(CInt(lblIdEmpresa.Text), CInt(lblIdEventoOperativo.Text))
            End If
        End If
        ' This runs on postbacks too, so click handlers see ids restored from the labels rather
        ' than from the request.
        If Not lblIdEventoOperativo.Text = "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

#Region "Metodos Generales"

    ''' <summary>
    ''' Carga el nombre de empresa en la cabezera de la pagina
    ''' </summary>
    ''' <param name="empresaId"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa
        dsDatosEmpresa = servicio.CargarEmpresa(empresaId)
        ' Expects the service to return at least one company row and shows the name from the first
        ' one.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Carga los activos de la empresa para relacionar con el evento
    ''' </summary>
    ''' <param name="empresaId"></param>
    ''' <remarks></remarks>
    Private Sub CargarActivosDeEmpresa(ByVal empresaId As Integer, ByVal idEventoOperativo As Integer)
        Dim dsActivos As DsEventoActivo
        Dim servicio As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' The service takes the event id first and the company id second, the reverse of this
        ' method's parameter order.
        dsActivos = servicio.ConsultarActivosPorEmpresaYRelacionConEventoRero(idEventoOperativo, empresaId)
        gvListaActivos.DataSource = dsActivos
        gvListaActivos.DataBind()
        gvListaActivos.Visible = True
    End Sub

    ''' <summary>
    ''' Selecciona los activos que esten relacionados con el evento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaActivos_RowDataBound(sender As Object, _
                                              e As GridViewRowEventArgs) _
                                          Handles gvListaActivos.RowDataBound
        ' Only data rows contain the template controls; header and footer rows are skipped.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim chkActivo As CheckBox = e.Row.FindControl("chkActivo")
            Dim lblIdEventoActivo As Label = e.Row.FindControl("lblIdEventoActivo")
            ' An event-asset id of "0" marks an asset that is not yet related to the event. Any
            ' other value, such as "12", means a relation exists, so the box starts checked.
            If Not lblIdEventoActivo.Text = "0" Then
                chkActivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Realiza la busqueda del activo de acuerdo al criterio de busqueda
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click
        ' The grid and the invalid-code message are hidden first so that results from an earlier
        ' search do not stay on screen.
        gvListaActivos.Visible = False
        lblCodigoNoValido.Visible = False
        Dim servicio As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsActivos As DsEventoActivo
        ' Only the "identificador" and "descripcion" values lead to a search. With any other value
        ' the grid simply stays hidden.
        If rblCriterio.SelectedValue = "identificador" Then
            Dim idActivo As Integer
            ' Text that is not an integer, such as "A12", shows the invalid-code message without
            ' calling the service.
            If Integer.TryParse(txtCriterio.Text, idActivo) Then
                idActivo = CInt(txtCriterio.Text)
                dsActivos = servicio.BuscarDatosActivoPorIdentificadorParaRero(idEventoOperativo, idActivo, idEmpresa)
                ' An empty first table shows the not-found message instead of an empty grid.
                If dsActivos.Tables(0).Rows.Count <= 0 Then
                    gvListaActivos.Visible = False
                    lblNoActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoActivo.Visible = True
                Else
                    gvListaActivos.DataSource = dsActivos
                    gvListaActivos.DataBind()
                    gvListaActivos.Visible = True
                    lblNoActivo.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaActivos.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim descripcionActivo As String = txtCriterio.Text
            ' The description is passed exactly as typed. In this call the company id comes before
            ' the text, while in the identifier search it comes after the asset id.
            dsActivos = servicio.BuscarDatosActivosPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionActivo)
            If dsActivos.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblNoActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoActivo.Visible = True
            Else
                gvListaActivos.DataSource = dsActivos
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblNoActivo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Guarda la relacion de los activos seleccionados con el evento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' A new dataset is filled with one row for each grid row that takes part in the save.
        Dim dsActivos As New DsEventoActivo
        Dim servicio As IRero
        ' i is the index of the next row to add, and it only advances when a row is added. For
        ' example, if grid rows 1 and 3 qualify, they become dataset rows 0 and 1.
        Dim i As Integer
        For Each row As GridViewRow In gvListaActivos.Rows
            If row.RowType = DataControlRowType.DataRow Then
                Dim chkActivo As CheckBox = row.FindControl("chkActivo")
                Dim idActivo As Label = row.FindControl("lblIdActivo")
                Dim lblIdEventoActivo As Label = row.FindControl("lblIdEventoActivo")
                ' A row is sent if it is checked now or was already related. An unchecked row with
                ' event-asset id "7" is still sent with seleccionActivo False, while an unchecked
                ' row with "0" is skipped.
                If chkActivo.Checked Or Not lblIdEventoActivo.Text = "0" Then

                    ' The new row is appended first so that the index i refers to it in the
                    ' assignments that follow.
                    dsActivos.TblEventoActivo.AddTblEventoActivoRow(dsActivos.TblEventoActivo.NewTblEventoActivoRow)
                    dsActivos.TblEventoActivo(i).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
                    dsActivos.TblEventoActivo(i).idActivo = CInt(idActivo.Text)
                    dsActivos.TblEventoActivo(i).seleccionActivo = chkActivo.Checked
                    i += 1
                End If
            End If
        Next
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            ' Only ExceptionLogicaNegocio is caught and shown through the error control. On
            ' success the message and the Back button become visible.
            servicio.GuardarRelacionActivosEvento(dsActivos)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

#End Region

    Protected Sub btnMantenimientoActivo_Click(sender As Object, e As EventArgs) Handles btnMantenimientoActivo.Click
        ' Opens the asset editing page, passing the event id from the field and the company id
        ' from its label.
        Response.Redirect("EditarActivoRERO.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the event analysis page with the same event and company ids.
        Response.Redirect("AnalisisEventoOperativoParteDos.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub
End Class
