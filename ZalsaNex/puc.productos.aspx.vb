Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class PUC_Productos
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Private valorPerdidaNeta As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hiding the error control on every request means an error shown after a failed save
        ' disappears on the next postback.
        ucErroresLN.Visible = False

        ' The query or form parameters are read only on the first request; if IdEmpresa or
        ' IdEventoOperativo is absent, that field stays 0 and its label stores "0".
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = Request.Params("IdEmpresa")
                'Cargar la información de la empresa
                CargarNombreEmpresa(idEmpresa)
            End If
            'Validar si el formulario se está cargando con id de evento operativo
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = Request.Params("IdEventoOperativo")
                'Cargar la información del evento operativo con los datos enviados
                CargarEventoOperativo(idEventoOperativo)
                ' The grid loaders receive the idEmpresa parsed just above, so an absent IdEmpresa
                ' sends 0 to the service.
                CargarRelacionEventoCuentasPUC(idEventoOperativo, idEmpresa)
                CargarRelacionEventoProductosServicios(idEventoOperativo, idEmpresa)

            End If
            ' The labels hold the ids between requests, because the instance fields start at 0 on
            ' every postback; the grid loads come first so that the labels record the ids actually
            ' used.
            lblIdEmpresa.Text = idEmpresa
            lblIdEventoOperativo.Text = idEventoOperativo
        End If

        ' This runs on both first loads and postbacks, restoring all three fields from the labels
        ' before any button handler uses them.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = lblIdEventoOperativo.Text
        End If
        If lblValorPerdidaNeta.Text <> "" Then
            ' lblValorPerdidaNeta is filled only by CargarEventoOperativo, so on a page opened
            ' without IdEventoOperativo it stays empty and valorPerdidaNeta stays 0.
            valorPerdidaNeta = lblValorPerdidaNeta.Text
        End If

    End Sub


    ''' <summary>
    ''' Only the first row of tblEmpresa is read, so a company id that returns no rows makes the
    ''' indexer fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        'Asignar nombre de la empresa
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The dataset lists the company's accounts to relate to the event, including the id of each
    ''' existing relation; the RowDataBound handler turns that id into the checkbox state.
    ''' </summary>
    Private Sub CargarRelacionEventoCuentasPUC(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer)
        Dim dsCuentasPUC As DsEventoCuentaPUC
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsCuentasPUC = rero.ConsultarEventoCuentasPUCParaRelacionar(idEventoOperativo, idEmpresa)
        Me.gvCuentasPUC.DataSource = dsCuentasPUC
        Me.gvCuentasPUC.DataBind()
        Me.gvCuentasPUC.Visible = True
    End Sub

    Private Sub CargarRelacionEventoProductosServicios(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer)
        Dim dsProductosServicios As DsEventoProductoServicio
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsProductosServicios = rero.ConsultarEventoProductosServicioParaRelacionar(idEventoOperativo, idEmpresa)
        Me.gvProductoServicio.DataSource = dsProductosServicios
        Me.gvProductoServicio.DataBind()
        Me.gvProductoServicio.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the first row of the event's general data and shows its description and net loss.
    ''' </summary>
    Private Sub CargarEventoOperativo(ByVal IdEventoOperativo As Integer)
        Dim dsEventoOperativo As DsEventoOperativo
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsEventoOperativo = rero.ConsultarInformacionGeneralDeEventoPorIdEvento(IdEventoOperativo)
        Me.lblEventoOperativo.Text = GetGlobalResourceObject("Idioma", "lblEvento") & ":  " & dsEventoOperativo.TblEventoOperativo.Item(0).descripcionEvento
        ' A null net loss is shown and stored as 0, so the value later passed to
        ' GuardarRelacionEventoCuentaPUC is always a number.
        If Not dsEventoOperativo.TblEventoOperativo(0).IsperdidaNetaNull Then
            lblTotalPerdidaNeta.Text = GetLocalResourceObject("lblTotalPerdidaNeta") & "  " & dsEventoOperativo.TblEventoOperativo.Item(0).perdidaNeta
            ' This hidden label carries the net loss across postbacks, where Page_Load converts it
            ' back into valorPerdidaNeta.
            lblValorPerdidaNeta.Text = dsEventoOperativo.TblEventoOperativo.Item(0).perdidaNeta
        Else
            lblTotalPerdidaNeta.Text = GetLocalResourceObject("lblTotalPerdidaNeta") & "  " & 0
            lblValorPerdidaNeta.Text = 0
        End If
    End Sub

    Protected Sub gvCuentasPUC_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvCuentasPUC.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As System.Web.UI.WebControls.CheckBox = e.Row.FindControl("chkCuentaPUC")
            Dim lblIdEventoCuentaPUC As Label = e.Row.FindControl("lblIdEventoCuentaPUC")
            'Relacionar evento con cuenta puc
            If lblIdEventoCuentaPUC.Text <> "0" Then
                chk.Checked = True
            End If

        End If
    End Sub

    Protected Sub gvProductoServicio_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProductoServicio.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As System.Web.UI.WebControls.CheckBox = e.Row.FindControl("chkProductoServicio")
            Dim lblIdEventoProductoServicio As Label = e.Row.FindControl("lblIdEventoProductoServicio")

            'Relacionar el evento con producto servicio
            If lblIdEventoProductoServicio.Text <> "0" Then
                chk.Checked = True
            End If

        End If
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            GuardarRelacionesDeEventoOperativo()
        End If
    End Sub

    ''' <summary>
    ''' The two datasets are built from the grids before the Try block, so only the two service
    ''' calls are covered by the handler below.
    ''' </summary>
    Private Sub GuardarRelacionesDeEventoOperativo()
        Dim dsEventoCuentaPUC As DsEventoCuentaPUC
        Dim dsEventoProductoServicio As DsEventoProductoServicio
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        dsEventoCuentaPUC = GuardarRelacionEventoCuentaPUC(idEventoOperativo)
        dsEventoProductoServicio = GuardarRelacionEventoProductoServicio(idEventoOperativo)
        Try
            'Guardar la información del evento cuenta puc
            rero.GuardarRelacionEventoCuentaPUC(dsEventoCuentaPUC, valorPerdidaNeta)

            'Guardar la información del evento producto servicio
            rero.GuardarRelacionEventoProductoServicio(dsEventoProductoServicio)

            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' Rebinding the grids replaces the "0" ids of newly saved rows with the ids the
            ' service now returns.
            CargarRelacionEventoCuentasPUC(idEventoOperativo, idEmpresa)
            CargarRelacionEventoProductosServicios(idEventoOperativo, idEmpresa)

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' A row is sent if it is checked now or was already related. Related rows that are now
    ''' unchecked still reach the service, with seleccionado False. Example: A checked with id 0, B
    ''' unchecked with id 0, C unchecked with id 7 give two rows: A (id 0, True) at index 0 and C
    ''' (id 7, False) at index 1. B is skipped.
    ''' </summary>
    Private Function GuardarRelacionEventoCuentaPUC(ByVal idEventoOperativo As Integer)
        Dim selecaoCell As CheckBox
        Dim dsEventoCuentaPUC As New DsEventoCuentaPUC
        Dim i As Integer = 0
        Dim lblIdCuentaPUC As Label
        Dim lblIdEventoCuentaPUC As Label
        Dim txtValorCuentaPUC As TextBox
        For Each row As System.Web.UI.WebControls.GridViewRow In gvCuentasPUC.Rows
            If row.RowType = DataControlRowType.DataRow Then

                'Obtener el checkbox
                selecaoCell = row.FindControl("chkCuentaPUC")

                'Obtener el valor
                lblIdEventoCuentaPUC = row.FindControl("lblIdEventoCuentaPUC")
                If selecaoCell.Checked Or lblIdEventoCuentaPUC.Text <> "0" Then
                    ' The new row is appended to a fresh table, so Item(i) is the row just added
                    ' only while i counts the rows added so far.
                    dsEventoCuentaPUC.TblEventoCuentaPUC.AddTblEventoCuentaPUCRow(dsEventoCuentaPUC.TblEventoCuentaPUC.NewTblEventoCuentaPUCRow())

                    If lblIdEventoCuentaPUC.Text <> "0" Then
                        dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).idCuentaEventoOperativo = CInt(lblIdEventoCuentaPUC.Text)
                    Else
                        ' An id of 0 marks a relation that does not exist yet.
                        dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).idCuentaEventoOperativo = 0
                    End If

                    lblIdCuentaPUC = row.FindControl("lblIdCuentaPuc")
                    txtValorCuentaPUC = row.FindControl("txtValorCuentaPUC")

                    dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).idCuentaPuc = CInt(lblIdCuentaPUC.Text)
                    dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).idEventoOperativo = idEventoOperativo
                    ' CDec parses the typed amount with the current culture, so the text must be a
                    ' valid decimal for the page's culture.
                    dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).valor = CDec(txtValorCuentaPUC.Text)
                    dsEventoCuentaPUC.TblEventoCuentaPUC.Item(i).seleccionado = selecaoCell.Checked
                    i = i + 1
                End If

            End If
        Next
        Return dsEventoCuentaPUC
    End Function

    ''' <summary>
    ''' This uses the same inclusion rule and index bookkeeping as GuardarRelacionEventoCuentaPUC,
    ''' but it has no amount column.
    ''' </summary>
    Private Function GuardarRelacionEventoProductoServicio(ByVal idEventoOperativo As Integer)
        Dim selecaoCell As CheckBox
        Dim dsEventoProductoServicio As New DsEventoProductoServicio
        Dim i As Integer = 0

        'Por cada fila del gvProductoServicio obtener la información del checkbox seleccionado y 
        'las cuentaspuc relacionadas a los productos
        Dim idProductoServicio As Integer
        Dim lblIdEventoProductoServicio As Label

        For Each row As System.Web.UI.WebControls.GridViewRow In gvProductoServicio.Rows
            If row.RowType = DataControlRowType.DataRow Then

                'Obtener el checkbox
                selecaoCell = row.FindControl("chkProductoServicio")

                'Obtener el valor
                lblIdEventoProductoServicio = row.FindControl("lblIdEventoProductoServicio")
                If selecaoCell.Checked Or lblIdEventoProductoServicio.Text <> "0" Then
                    dsEventoProductoServicio.TblEventoProductoServicio.AddTblEventoProductoServicioRow(dsEventoProductoServicio.TblEventoProductoServicio.NewTblEventoProductoServicioRow())

                    If lblIdEventoProductoServicio.Text <> "0" Then
                        dsEventoProductoServicio.TblEventoProductoServicio.Item(i).idEventoProductoServicio = CInt(lblIdEventoProductoServicio.Text)
                    Else
                        dsEventoProductoServicio.TblEventoProductoServicio.Item(i).idEventoProductoServicio = 0
                    End If

                    ' The product or service id is read from the text of the second cell and
                    ' converted implicitly to Integer, so that column must render the bare numeric
                    ' id.
                    idProductoServicio = row.Cells(1).Text

                    dsEventoProductoServicio.TblEventoProductoServicio.Item(i).idProductoServicio = idProductoServicio
                    dsEventoProductoServicio.TblEventoProductoServicio.Item(i).idEventoOperativo = idEventoOperativo
                    dsEventoProductoServicio.TblEventoProductoServicio.Item(i).seleccionado = selecaoCell.Checked
                    i = i + 1
                End If

            End If
        Next
        Return dsEventoProductoServicio
    End Function

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Response.Redirect with one argument ends the response, so the redirect without the event
        ' id runs only when idEventoOperativo is 0.
        If idEventoOperativo <> 0 Then
            Response.Redirect("RegistroEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("RegistroEventoOperativo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
