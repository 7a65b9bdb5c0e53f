' This code lets a user assign an operative event to a loss type, an operative line, an
' organizational area, an office and risk subcategories. On the first request it reads IdEmpresa
' and IdEventoOperativo from the request, fills the dropdowns from the business services, then
' preselects them from the stored event. It copies the ids into labels, and every request rebuilds
' the fields from those labels, so postbacks keep working on the same company, event and category.
' Saving builds typed datasets from the form and sends them to the Rero service. After a save, the
' subcategory grid is reloaded from the service.
Option Explicit On
Option Strict Off

Imports System.Web.UI.WebControls
Imports System.Data
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio

Partial Public Class Linea_Area_Categoria
    Inherits BasePage


#Region "Atributos"
    ''' <summary>
    ''' These fields start at 0 on every request. Page_Load refills them from the id labels, so
    ''' handlers that run after Page_Load can read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idCategoria As Integer
#End Region

#Region "Cargar la página"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden again on every request. It only becomes visible in the catch
        ' block of GuardarRelacionesDeEventoOperativo.
        ucErroresLN.Visible = False

        ' The dropdowns and event data are loaded only on the first request; postbacks rely on the
        ' controls keeping their own state.
        If Not IsPostBack Then
            ' The company block must run before the event block, because CargarEventoOperativo
            ' sets SelectedValue on these lists and needs their items to be bound already.
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = CInt(Request.Params("IdEmpresa"))

                CargarNombreEmpresa(idEmpresa)
                CargarTiposPerdida(idEmpresa)
                CargarLineasOperativas(idEmpresa)
                CargarAreasOrganizacionales(idEmpresa)
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = CInt(Request.Params("IdEventoOperativo"))

                CargarEventoOperativo(idEventoOperativo)
            End If
            ' A missing parameter leaves its field at 0, so the label stores "0". For example, a
            ' request with no IdEventoOperativo makes idEventoOperativo 0 on later postbacks, and
            ' btnVolver then redirects without an event id.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEventoOperativo.Text = CStr(idEventoOperativo)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If

        ' lblIdCategoria is written only by CargarEventoOperativo, so without an event idCategoria
        ' stays 0.
        If lblIdCategoria.Text <> "" Then
            idCategoria = CInt(lblIdCategoria.Text)
        End If
    End Sub
#End Region

#Region "Cargue de campos"
    ''' <summary>
    ''' Permite cargar el nombre de la empresa seleccionada en la aplicación
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa seleccionada</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim serv As Configuracion.IConfiguracionEmpresa
        serv = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = serv.CargarEmpresa(IdEmpresa)
        ' Only the first row of the returned company table is used for the name.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Permite cargar los tipos de pérdida asociados a la empresa seleccionada.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa seleccionada.</param>
    Private Sub CargarTiposPerdida(ByVal idEmpresa As Integer)
        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)
        Dim ds As LogicaNegocio.DsTipoPerdida
        ds = serv.ConsultarTiposDePerdidaPorEmpresa(idEmpresa)
        drpTiposPerdida.DataSource = ds
        drpTiposPerdida.DataTextField = ds.TblTipoPerdida.descripcionTipoColumn.ColumnName
        drpTiposPerdida.DataValueField = ds.TblTipoPerdida.idTipoPerdidaColumn.ColumnName
        drpTiposPerdida.DataBind()
        WebCambios.adicionaVacioADropDown(drpTiposPerdida)
    End Sub

    ''' <summary>
    ''' Permite cargar las líneas operativas asociadas a la empresa seleccionada.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa seleccionada.</param>
    Private Sub CargarLineasOperativas(ByVal idEmpresa As Integer)
        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)
        Dim ds As LogicaNegocio.DsLineaOperativa
        ds = serv.ConsultarLineasOperativasPorIdEmpresa(idEmpresa)
        drpLineaOperativa.DataSource = ds
        drpLineaOperativa.DataTextField = ds.TblLineaOperativa.nombreLineaColumn.ColumnName
        drpLineaOperativa.DataValueField = ds.TblLineaOperativa.idLineaOperativaColumn.ColumnName
        drpLineaOperativa.DataBind()
        WebCambios.adicionaVacioADropDown(drpLineaOperativa)
    End Sub

    ''' <summary>
    ''' Permite cargar las áreas organizacionales asociadas a la empresa seleccionada
    ''' </summary>
    ''' <param name="idEmpresa"> Identificador de la empresa seleccionada</param>
    Private Sub CargarAreasOrganizacionales(ByVal idEmpresa As Integer)
        Dim serv As Configuracion.IConfiguracionEmpresa
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsAreaOrganizacional
        ds = serv.ConsultarAreas(idEmpresa)
        ' Unlike the other lists, the areas get no empty item, so after binding the first area is
        ' selected and its offices are loaded right away. SelectedValue is "" only when the
        ' company has no areas.
        drpAreas.DataSource = ds
        drpAreas.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreas.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreas.DataBind()
        If drpAreas.SelectedValue <> "" Then
            CargarOficinas(CInt(drpAreas.SelectedValue))
        End If
    End Sub
    ''' <summary>
    ''' Permite cargar las oficinas asociadas al área orgnizacional seleccionadas
    ''' </summary>
    ''' <param name="idArea">Identificador de la área seleccionada.</param>
    Private Sub CargarOficinas(ByVal idArea As Integer)
        ' The controls are reset to the "pick an office" state before the result decides which of
        ' three states to show.
        drpOficinas.Visible = True
        lblOficinas.Visible = True
        lblAsteriscoOficina.Visible = True
        lblNoOficina.Visible = False
        lblAunNoOficinas.Visible = False

        Dim serv As Configuracion.IConfiguracionEmpresa
        serv = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsOficina
        ds = serv.ConsultarOficinasRealesYFicticias(idArea)
        drpOficinas.DataSource = ds
        drpOficinas.DataTextField = ds.TblOficina.nombreOficinaColumn.ColumnName
        drpOficinas.DataValueField = ds.TblOficina.idOficinaColumn.ColumnName
        drpOficinas.DataBind()

        WebCambios.adicionaVacioADropDown(drpOficinas)

        ' The zone label comes from the first office row. If that row was not created by a user,
        ' the list is hidden, lblNoOficina is shown, and the office is preselected so the save
        ' still sends its id. With no rows at all, only lblAunNoOficinas is shown.
        If ds.TblOficina.Count > 0 Then
            lblZona.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblZonaGeografica") & ":  " & ds.TblOficina(0).nombreZona)
            If Not ds.TblOficina(0).creadaPorUsuario Then
                drpOficinas.Visible = False
                lblOficinas.Visible = False
                lblAsteriscoOficina.Visible = False
                lblNoOficina.Visible = True
                lblAunNoOficinas.Visible = False
                ' The selection is made after adicionaVacioADropDown, so it targets the bound
                ' office rather than the added empty entry.
                drpOficinas.SelectedValue = CStr(ds.TblOficina(0).idOficina)
            End If
        Else
            lblAunNoOficinas.Visible = True
            drpOficinas.Visible = False
            lblOficinas.Visible = False
            lblAsteriscoOficina.Visible = False
            lblNoOficina.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Permite cargar la información del evento a operar
    ''' </summary>
    ''' <param name="IdEventoOperativo">Identificador del evento a cargar.</param>
    Private Sub CargarEventoOperativo(ByVal IdEventoOperativo As Integer)

        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)
        Dim ds As LogicaNegocio.DsEventoOperativo
        ds = serv.ConsultarInformacionGeneralDeEventoPorIdEvento(IdEventoOperativo)
        ' The event data is read only from the first row of TblEventoOperativo.
        lblEventoOperativo.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblEvento") & ":  " & ds.TblEventoOperativo(0).descripcionEvento)

        ' An id of 0 means the event has no value stored for that field, so the dropdown keeps its
        ' default selection.
        If ds.TblEventoOperativo(0).idTipoPerdida <> 0 Then
            drpTiposPerdida.SelectedValue = CStr(ds.TblEventoOperativo(0).idTipoPerdida)
        End If

        If ds.TblEventoOperativo(0).idLineaOperativa <> 0 Then
            drpLineaOperativa.SelectedValue = CStr(ds.TblEventoOperativo(0).idLineaOperativa)
        End If

        ' The area is selected first and its offices are reloaded, so the office list holds that
        ' area's offices before the event's office is selected below.
        If ds.TblEventoOperativo(0).idArea <> 0 Then
            drpAreas.SelectedValue = CStr(ds.TblEventoOperativo(0).idArea)
            CargarOficinas(CInt(drpAreas.SelectedValue))
        End If

        If ds.TblEventoOperativo(0).idOficina <> 0 Then
            drpOficinas.SelectedValue = CStr(ds.TblEventoOperativo(0).idOficina)
            ' This replaces the zone that CargarOficinas took from the first office with the zone
            ' of the event's own office.
            CargarZonaGeografica(CInt(drpOficinas.SelectedValue))
        End If

        ' The label reads as "<resource text>:  <category id>: <category description>".
        lblCategoria.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & ds.TblEventoOperativo(0).idCategoriaRiesgo & ": " & ds.TblEventoOperativo(0).descripcionCategoria)
        ' The category id is kept in a label so that Page_Load and the grid refresh after saving
        ' can read it on later postbacks.
        lblIdCategoria.Text = CStr(ds.TblEventoOperativo(0).idCategoriaRiesgo)

        ConsultarRelacionesEventoSubcategoria(IdEventoOperativo, CInt(lblIdCategoria.Text))

    End Sub

    ''' <summary>
    ''' De acuerdo con el valor seleccionado en la oficina, se carga la zona geográfica relacionada
    ''' </summary>
    ''' <param name="idOficina">Identificador de la oficina seleccionada</param>
    Private Sub CargarZonaGeografica(ByVal idOficina As Integer)
        Dim serv As Configuracion.IConfiguracionEmpresa
        serv = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsOficina
        ds = serv.CargarOficina(idOficina)
        lblZona.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblZonaGeografica") & ":  " & ds.TblOficina(0).nombreZona)
    End Sub

    ''' <summary>
    ''' Permite cargar las relaciones entre el evento y las subcategorías con las cuales está relacionado
    ''' </summary>
    ''' <param name="IdEventoOperativo">Identificador del evento operativo a operar.</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoría de riesgo asociada al evento operativo</param>
    Private Sub ConsultarRelacionesEventoSubcategoria(ByVal IdEventoOperativo As Integer, ByVal idCategoriaRiesgo As Integer)
        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)
        Dim ds As LogicaNegocio.DsEventoSubcategoria
        ' Each returned row is a subcategory of the category. Its lblIdEventoSubcategoria value is
        ' the id of an existing relation with the event, or "0" when there is none.
        ds = serv.ConsultarSubcategoriasAsociadasAEvento(IdEventoOperativo, idCategoriaRiesgo)

        gvListaSubCategoria.DataSource = ds
        gvListaSubCategoria.DataBind()

        gvListaSubCategoria.Visible = True
    End Sub

#End Region

#Region "Rowdatabound"
    Protected Sub gvListaSubCategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaSubCategoria.RowDataBound
        Dim checkBoxAsociado As CheckBox
        Dim idRelacionEventoSubCategoria As Label

        If e.Row.RowType = DataControlRowType.DataRow Then
            checkBoxAsociado = CType(e.Row.FindControl("chkSubcategoria"), CheckBox)
            idRelacionEventoSubCategoria = CType(e.Row.FindControl("lblIdEventoSubcategoria"), Label)

            ' A relation id other than "0" means the subcategory is already linked, so its box
            ' starts checked.
            If idRelacionEventoSubCategoria.Text <> "0" Then
                checkBoxAsociado.Checked = True
            End If

        End If
    End Sub
#End Region

#Region "Botón Guardar"
    ''' <summary>
    ''' Permite guardar las relaciones entre el evento operativo y el tipo de pérdida seleccionado.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' The save runs only when the page validators pass.
        If Page.IsValid Then
            GuardarRelacionesDeEventoOperativo()
        End If
    End Sub

    ''' <summary>
    ''' Permite guardar las relaciones entre el evento operativo y el tipo de pérdida, la línea operativa, el área, y la oficina asociada.
    ''' </summary>
    Private Sub GuardarRelacionesDeEventoOperativo()
        Dim ds As New LogicaNegocio.DsEventoOperativo
        ' A single empty row is added so the assignments below can address it as row 0.
        ds.TblEventoOperativo.AddTblEventoOperativoRow(ds.TblEventoOperativo.NewTblEventoOperativoRow)

        ds.TblEventoOperativo(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        ds.TblEventoOperativo(0).idTipoPerdida = CInt(drpTiposPerdida.SelectedValue)
        ds.TblEventoOperativo(0).idLineaOperativa = CInt(drpLineaOperativa.SelectedValue)
        ds.TblEventoOperativo(0).idArea = CInt(drpAreas.SelectedValue)

        ' An empty office value, from the added empty item or a hidden empty list, is stored as 0.
        If drpOficinas.SelectedValue = "" Then
            ds.TblEventoOperativo(0).idOficina = 0
        Else
            ds.TblEventoOperativo(0).idOficina = CInt(drpOficinas.SelectedValue)
        End If

        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)

        Try
            serv.GuardarTipoLineaAreaEventoOperativo(ds)
            ' idEventoOperativo here is the field restored from lblIdEventoOperativo in Page_Load.
            ' The subcategory save is inside the same Try, so a business exception from it is also
            ' shown through ucErroresLN.
            GuardarRelacionEventoSubcategoria(idEventoOperativo)

            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True

            ' The grid is rebound after saving so that its checkboxes and relation ids match what
            ' the service now returns.
            ConsultarRelacionesEventoSubcategoria(idEventoOperativo, CInt(lblIdCategoria.Text))

        Catch ex As LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Permite guardar las relaciones entre el evento y las subcategorías existentes.
    ''' </summary>
    ''' <param name="idEventoOperativo">Identificador del evento operativo a operar.</param>
    Private Sub GuardarRelacionEventoSubcategoria(ByVal idEventoOperativo As Integer)
        Dim checkBoxAsociado As CheckBox
        Dim ds As New LogicaNegocio.DsEventoSubcategoria
        ' cont is the index of the last row added to the dataset. It must grow only when a row is
        ' added, because rows are addressed by that index.
        Dim cont As Integer = 0
        Dim idSubcategoria As Integer
        Dim idEventoSubcategoria As Label

        For Each row As GridViewRow In gvListaSubCategoria.Rows
            If row.RowType = DataControlRowType.DataRow Then
                checkBoxAsociado = CType(row.FindControl("chkSubcategoria"), CheckBox)
                idEventoSubcategoria = CType(row.FindControl("lblIdEventoSubcategoria"), Label)

                ' A row is sent if it is checked or already has a relation, and seleccionado
                ' carries the checkbox state. For example, a new checked row is sent with id 0 and
                ' True, an unchecked row with relation 17 is sent with 17 and False, and an
                ' unchecked row with relation "0" is skipped.
                If checkBoxAsociado.Checked = True Or idEventoSubcategoria.Text <> "0" Then
                    ds.TblEventoSubcategoria.AddTblEventoSubcategoriaRow(ds.TblEventoSubcategoria.NewTblEventoSubcategoriaRow)
                    If idEventoSubcategoria.Text <> "0" Then
                        ds.TblEventoSubcategoria(cont).idEventoSubcategoria = CInt(idEventoSubcategoria.Text)
                    Else
                        ds.TblEventoSubcategoria(cont).idEventoSubcategoria = 0
                    End If
                    ' The subcategory id is parsed from the text of the grid's second cell, so the
                    ' column at index 1 must hold that id.
                    idSubcategoria = CInt(row.Cells(1).Text)
                    ds.TblEventoSubcategoria(cont).idSubcategoriaRiesgo = idSubcategoria
                    ds.TblEventoSubcategoria(cont).idEventoOperativo = idEventoOperativo
                    ds.TblEventoSubcategoria(cont).seleccionado = checkBoxAsociado.Checked
                    cont = cont + 1
                End If
            End If
        Next

        Dim serv As LogicaNegocio.RERO.IRero
        serv = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.Rero)

        ' The dataset is sent even when no rows qualify.
        serv.GuardarRelacionEventoSubcategoria(ds)

    End Sub
#End Region

#Region "Botón Volver"
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Response.Redirect with one argument ends the response, so when an event id exists the
        ' second redirect is not reached.
        If idEventoOperativo <> 0 Then
            Response.Redirect("RegistroEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("RegistroEventoOperativo.aspx?IdEmpresa=" & idEmpresa)

    End Sub
#End Region

#Region "Eventos Drop Down"
    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreas.SelectedIndexChanged
        ' Changing the area reloads its offices and the zone label, which also resets the
        ' office-related visibility.
        CargarOficinas(CInt(drpAreas.SelectedValue))
    End Sub

    Protected Sub drpOficinas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpOficinas.SelectedIndexChanged
        ' Choosing the empty office item leaves the zone label as it was.
        If drpOficinas.SelectedValue <> "" Then
            CargarZonaGeografica(CInt(drpOficinas.SelectedValue))
        End If
    End Sub
#End Region

End Class
