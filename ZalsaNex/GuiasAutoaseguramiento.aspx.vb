Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Page where a user picks study areas and their offices for the study's current monitoring, saves
''' each pick through the stage-seven service, and lists the saved picks in a grid with print
''' checkboxes. From there the user can generate the guides or open a report. The ids are kept
''' between postbacks in label texts and ViewState, because the fields below start empty on every
''' request.
''' </summary>
Public Class GuiasAutoaseguramiento
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdMonitoreo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdArea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblSeleccionTodo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblGenerarGuias As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblSeleccionOficinasMonitoreo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAreas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpAreas As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblOficinas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpOficinas As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblNoOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAunNoOficinas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnAgregar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents lblSeleccionGenerarReporte As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvAreasYOficinasMonitoreo As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnGenerarGuia As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields are rebuilt at the start of every request by Page_Load, from the label texts
    ''' and ViewState. An id whose label is empty stays 0.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idMonitoreo As Integer
    Dim idArea As Integer
    ''' <summary>
    ''' Mirrors lblSeleccionTodo and decides whether the header checkbox is drawn checked when the
    ''' grid binds.
    ''' </summary>
    Dim seleccionTodo As Boolean
    ''' <summary>
    ''' True only when the loaded study is not finished. It is stored in ViewState so that
    ''' ConsultarAreasOficinas on later postbacks still knows whether to call
    ''' ManejarEstadoGenerarGuiaAutoaseguramiento.
    ''' </summary>
    Dim actualizarEstado As Boolean

    ''' <summary>
    ''' On the first request this reads the query string and loads the names, areas, current
    ''' monitoring and grid. On every request, including the first, it restores the working ids and
    ''' flags from the labels and ViewState.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Se Oculta el usercontol de errores de LN
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            Dim ISistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos
            ' CInt throws if the query value is not numeric.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' Order matters here. ObtenerNombresDeEstudioYEmpresa sets actualizarEstado, which
                ' ConsultarAreasOficinas reads. The current monitoring id must also be known
                ' before the grid can be queried.
                ObtenerNombresDeEstudioYEmpresa(idEstudio)
                CargarAreasorganizacionales(idEstudio)
                idMonitoreo = ConsultarMonitoreoActual(idEstudio)
                ConsultarAreasOficinas(idMonitoreo)
            End If
            ' The grid has already been loaded with the study's current monitoring at this point,
            ' so an IdMonitoreo in the query string only changes the id kept in lblIdMonitoreo for
            ' later postbacks.
            If Not IsNothing(Request("IdMonitoreo")) Then
                idMonitoreo = CInt(Request("IdMonitoreo"))
            End If

            ' On postbacks these labels are the only source of the ids. Without IdEstudio in the
            ' query string, lblIdEstudio stays empty and idEstudio stays 0.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdMonitoreo.Text = idMonitoreo
        End If
        ' This also runs on the first request, where it re-reads the values just written to the
        ' labels.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = CInt(lblIdMonitoreo.Text)
        End If

        ' lblIdArea is filled only after an area is chosen in drpAreas. Until then idArea stays 0.
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If

        If lblSeleccionTodo.Text <> "" Then
            seleccionTodo = CBool(lblSeleccionTodo.Text)
        End If
        ' This key is written only by ObtenerNombresDeEstudioYEmpresa, that is, on a first request
        ' that carries IdEstudio.
        If ViewState("actualizarEstado") IsNot Nothing Then
            actualizarEstado = CBool(ViewState("actualizarEstado"))
        End If
        habilitarControles()

    End Sub


    ''' <summary>
    ''' For the Consultor profile, adds btnGenerarGuia to the base page's ControlesExcluidosReadOnly
    ''' collection, then returns that collection. Other profiles leave the collection unchanged. It
    ''' needs the session object under DATOS_SESION; if that object is Nothing, reading IdPerfil
    ''' fails.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        If datosSesion.IdPerfil = PerfilEnum.Consultor Then
            Me.ControlesExcluidosReadOnly.Add(btnGenerarGuia)
        End If
        Return Me.ControlesExcluidosReadOnly

    End Function

    ''' <summary>
    ''' The dropdown's value is the idEstudioArea, not the organizational idArea. The handlers treat
    ''' an empty SelectedValue as "no area chosen".
    ''' </summary>
    Private Sub CargarAreasorganizacionales(ByVal idEstudio As Integer)
        Dim ISistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos
        Dim dsEstudioAreas As DsEstudioArea
        ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        dsEstudioAreas = ISistemaGestionRiesgosEtapaDos.ConsultarAreasPorIdEstudio(idEstudio)
        drpAreas.DataSource = dsEstudioAreas
        drpAreas.DataTextField = dsEstudioAreas.TblEstudioArea.identificadorNombreColumn.ColumnName
        drpAreas.DataValueField = dsEstudioAreas.TblEstudioArea.idEstudioAreaColumn.ColumnName
        drpAreas.DataBind()
        adicionaVacioADropDown(drpAreas)

    End Sub

    ''' <summary>
    ''' Shows the area's offices in one of three states. If the first office is user-created, the
    ''' dropdown is shown. If the first office is not user-created, the dropdown is hidden,
    ''' lblNoOficina is shown and that office is preselected. If there are no rows, lblAunNoOficinas
    ''' is shown. Only row 0 decides the state.
    ''' </summary>
    Private Sub CargarOficinas(ByVal idArea As Integer)

        ' Resets the visibility to the dropdown state before the checks below may change it.
        drpOficinas.Visible = True
        lblOficinas.Visible = True
        lblNoOficina.Visible = False
        lblAunNoOficinas.Visible = False
        Dim IConfEmp As IConfiguracionEmpresa
        Dim dataSet As DsOficina
        IConfEmp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dataSet = IConfEmp.ConsultarOficinasRealesYFicticias(idArea)
        drpOficinas.DataSource = dataSet
        drpOficinas.DataTextField = dataSet.TblOficina.nombreOficinaColumn.ColumnName
        drpOficinas.DataValueField = dataSet.TblOficina.idOficinaColumn.ColumnName
        drpOficinas.DataBind()

        If dataSet.TblOficina.Count > 0 Then
            If dataSet.TblOficina(0).creadaPorUsuario = False Then
                drpOficinas.Visible = False
                lblOficinas.Visible = False
                lblNoOficina.Visible = True
                lblAunNoOficinas.Visible = False
                ' Preselecting this office keeps drpOficinas.SelectedValue non-empty, which
                ' btnAgregar_Click requires before it saves.
                drpOficinas.SelectedValue = dataSet.TblOficina(0).idOficina
            End If
        Else
            lblAunNoOficinas.Visible = True
            drpOficinas.Visible = False
            lblOficinas.Visible = False
            lblNoOficina.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' The blank entry returns early and leaves the offices as they were. Otherwise the chosen
    ''' idEstudioArea is turned into the organizational idArea, kept in lblIdArea for btnAgregar's
    ''' postback, and used to load the offices.
    ''' </summary>
    Protected Sub drpAreas_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles drpAreas.SelectedIndexChanged
        Dim idEstudioArea As Integer
        If drpAreas.SelectedValue = "" Then Exit Sub
        idEstudioArea = CInt(drpAreas.SelectedValue)
        idArea = ObtenerIdArea(idEstudioArea)
        lblIdArea.Text = idArea
        CargarOficinas(idArea)
    End Sub

    ''' <summary>
    ''' Reads row 0 of the result, so an empty result throws here.
    ''' </summary>
    Private Function ObtenerIdArea(idEstudioArea As Integer)
        Dim ISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres
        Dim dsEstudioArea As DsEstudioArea
        ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dsEstudioArea = ISistemaGestionRiesgosEtapaTres.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
        Return dsEstudioArea.TblEstudioArea.Item(0).idArea
    End Function

    ''' <summary>
    ''' Saves one study-office pick and then reloads the grid. For example, study 5, monitoring 12,
    ''' area entry 30 with area 7, and office 44 give the single row (idEstudioOficina 0, idEstudio
    ''' 5, idOficina 44, idEstudioArea 30, idMonitoreoActual 12, idArea 7).
    ''' </summary>
    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Dim dsEstudioOficina As New DsEstudioOficina
        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim idEstudioArea As Integer
        Dim idOficina As Integer
        If drpAreas.SelectedValue = "" OrElse drpOficinas.SelectedValue = "" Then
            Exit Sub
        Else
            ' The dropdown's string value is converted to Integer implicitly.
            idEstudioArea = drpAreas.SelectedValue
        End If
        idOficina = drpOficinas.SelectedValue
        dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
        dsEstudioOficina.TblEstudioOficina.Item(0).idEstudioOficina = 0
        dsEstudioOficina.TblEstudioOficina.Item(0).idEstudio = idEstudio
        dsEstudioOficina.TblEstudioOficina.Item(0).idOficina = idOficina
        dsEstudioOficina.TblEstudioOficina.Item(0).idEstudioArea = idEstudioArea
        dsEstudioOficina.TblEstudioOficina.Item(0).idMonitoreoActual = idMonitoreo
        ' Comes from lblIdArea, which is set when drpAreas changes. If no area change happened in
        ' this page's life, this is 0.
        dsEstudioOficina.TblEstudioOficina.Item(0).idArea = idArea
        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Try
            ISistemaGestionRiesgosEtapaSiete.GuardarEstudioOficina(dsEstudioOficina)
            ConsultarAreasOficinas(idMonitoreo)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub


    ''' <summary>
    ''' Besides returning the id, this sets the idMonitoreo field and lblIdMonitoreo as a side
    ''' effect. It reads row 0 of the result, so an empty result throws.
    ''' </summary>
    Private Function ConsultarMonitoreoActual(ByVal idEstudio) As Integer
        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsMonitoreo As DsMonitoreo

        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsMonitoreo = ISistemaGestionRiesgosEtapaSiete.CargarMonitoreoActual(idEstudio)
        idMonitoreo = dsMonitoreo.TblMonitoreo.Item(0).idMonitoreo
        lblIdMonitoreo.Text = idMonitoreo
        Return idMonitoreo
    End Function

    ''' <summary>
    ''' With rows, this binds and shows the grid and the generate button. If the profile is not
    ''' Consultor and the study is unfinished, it also asks the service to update the
    ''' guide-generation state. With no rows, both controls are hidden.
    ''' </summary>
    Private Sub ConsultarAreasOficinas(idMonitoreo As Integer)
        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsEstudioOficina As DsEstudioOficina

        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        dsEstudioOficina = ISistemaGestionRiesgosEtapaSiete.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)

        If dsEstudioOficina.TblEstudioOficina.Count <> 0 Then

            ' Taken from row 0 and set before DataBind, because the header's RowDataBound reads
            ' seleccionTodo. The label keeps it for Page_Load on the next postback.
            lblSeleccionTodo.Text = dsEstudioOficina.TblEstudioOficina.Item(0).seleccionTodo
            seleccionTodo = CBool(lblSeleccionTodo.Text)
            gvAreasYOficinasMonitoreo.DataSource = dsEstudioOficina
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            btnGenerarGuia.Visible = True


            ' Both operands of And are evaluated, and neither has side effects.
            If datosSesion.IdPerfil <> PerfilEnum.Consultor And actualizarEstado = True Then
                ISistemaGestionRiesgosEtapaSiete.ManejarEstadoGenerarGuiaAutoaseguramiento(idMonitoreo)
            End If
        Else
            gvAreasYOficinasMonitoreo.Visible = False
            btnGenerarGuia.Visible = False
        End If
        'Verificar si hay datso para habilitar boton de reportes
        btnReporte.Enabled = gvAreasYOficinasMonitoreo.Rows.Count > 0
    End Sub



    ''' <summary>
    ''' For rows whose office was not created by a user, this blanks cells 2 and 3 with a single
    ''' space. The indexes are positional, so they depend on the column order in the markup. A
    ''' second handler for the same event also runs for every row.
    ''' </summary>
    Protected Sub gvLAreasYOficinas_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        Dim lblCreadaPorUsuario As Label
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            lblCreadaPorUsuario = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            If (lblCreadaPorUsuario.Text = Boolean.FalseString) Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ids come from the fields that Page_Load restores from the labels.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("MenuGuiasAutoaseguramiento.aspx" + "?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub

    ''' <summary>
    ''' Sets seleccionImprimir on every data row of the grid's current page to the sender's checked
    ''' state, records that state as the select-all flag, saves, and reloads. Rows on other grid
    ''' pages are not sent. Business exceptions are swallowed, and the reload is skipped when one
    ''' occurs.
    ''' </summary>
    Protected Sub chkSeleccion_CheckedChanged(sender As Object, e As EventArgs)

        Dim dsEstudioOficina As New DsEstudioOficina
        Dim chkSeleccion As CheckBox
        ' Implicit cast, so the sender must be a CheckBox.
        chkSeleccion = sender
        Dim IndiceFilas As Integer = 0
        Dim lblIdEstudioOficina As Label
        If chkSeleccion.Checked = True Then
            ' Boolean-to-text gives "True" or "False", which CBool parses back in Page_Load.
            lblSeleccionTodo.Text = chkSeleccion.Checked
            seleccionTodo = CBool(lblSeleccionTodo.Text)
            For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    lblIdEstudioOficina = CType(fila.FindControl("lblIdEstudioOficina"), Label)
                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                    ' IndiceFilas counts only the data rows already added, so it always indexes
                    ' the row just appended. For example, three data rows fill indexes 0, 1 and 2.
                    dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).idEstudioOficina = CInt(lblIdEstudioOficina.Text)
                    dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).seleccionImprimir = True
                    IndiceFilas += 1
                End If
            Next
        Else
            lblSeleccionTodo.Text = chkSeleccion.Checked
            seleccionTodo = CBool(lblSeleccionTodo.Text)
            For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    lblIdEstudioOficina = CType(fila.FindControl("lblIdEstudioOficina"), Label)
                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                    dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).idEstudioOficina = CInt(lblIdEstudioOficina.Text)
                    dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).seleccionImprimir = False
                    IndiceFilas += 1
                End If
            Next
        End If

        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete

        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Try
            ISistemaGestionRiesgosEtapaSiete.ActualizarSeleccionImprimirDeEstudioOficina(dsEstudioOficina)
            ConsultarAreasOficinas(idMonitoreo)

        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' The current page's checkbox states are saved first, so the stored selection is up to date
    ''' when GenerarGuiasAutoaseguramientoSinResponder runs. The page then redirects to the guide
    ''' report with Opcion 0.
    ''' </summary>
    Protected Sub btnGenerarGuia_Click(sender As Object, e As EventArgs) Handles btnGenerarGuia.Click
        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        GuardarSeleccionImprimir()
        ISistemaGestionRiesgosEtapaSiete.GenerarGuiasAutoaseguramientoSinResponder(idEstudio)

        Response.Redirect("../Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoDeControlesPorArea.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio) + "&Opcion=" + CStr(0))
    End Sub

    ''' <summary>
    ''' Sends each data row's checkbox state on the grid's current page as seleccionImprimir, keyed
    ''' by the row's idEstudioOficina, in one dataset. Business exceptions are ignored without any
    ''' message.
    ''' </summary>
    Private Sub GuardarSeleccionImprimir()
        Dim dsEstudioOficina As New DsEstudioOficina
        Dim chkSeleccion As CheckBox
        Dim IndiceFilas As Integer = 0
        Dim lblIdEstudioOficina As Label
        For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                chkSeleccion = CType(fila.FindControl("chkSeleccion"), CheckBox)
                lblIdEstudioOficina = CType(fila.FindControl("lblIdEstudioOficina"), Label)
                dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).idEstudioOficina = CInt(lblIdEstudioOficina.Text)
                dsEstudioOficina.TblEstudioOficina.Item(IndiceFilas).seleccionImprimir = chkSeleccion.Checked
                IndiceFilas += 1
            End If
        Next

        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete

        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Try
            ISistemaGestionRiesgosEtapaSiete.ActualizarSeleccionImprimirDeEstudioOficina(dsEstudioOficina)
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    ''' <summary>
    ''' Saves the checkboxes of the page being left before switching pages, because rebinding
    ''' rebuilds the rows from stored data. Any state not saved would be lost. This handler does not
    ''' refresh seleccionTodo, the visibility flags or btnReporte.
    ''' </summary>
    Protected Sub gvControles_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvAreasYOficinasMonitoreo.PageIndexChanging
        Dim ISistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsEstudioOficina As DsEstudioOficina
        GuardarSeleccionImprimir()
        ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsEstudioOficina = ISistemaGestionRiesgosEtapaSiete.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)

        gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        gvAreasYOficinasMonitoreo.DataSource = dsEstudioOficina
        gvAreasYOficinasMonitoreo.DataBind()
    End Sub

    ''' <summary>
    ''' Data rows are checked when lblSeleccionImprimir reads exactly "True", the value of
    ''' Boolean.TrueString. The header's chkTodo is checked from seleccionTodo. Both branches only
    ''' ever set Checked to True.
    ''' </summary>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        Dim chkSeleccion As CheckBox
        Dim chkTodo As CheckBox
        Dim lblSeleccionImprimir As Label

        'Recorre cada fila del gridiView para buscar el check box y obtener asi el estado actual
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkSeleccion = CType(e.Row.FindControl("chkSeleccion"), CheckBox)
            lblSeleccionImprimir = CType(e.Row.FindControl("lblSeleccionImprimir"), Label)
            If lblSeleccionImprimir.Text = Boolean.TrueString Then
                chkSeleccion.Checked = True
            End If
        ElseIf (e.Row.RowType = DataControlRowType.Header) Then
            chkTodo = CType(e.Row.FindControl("chkTodo"), CheckBox)
            If seleccionTodo = True Then
                chkTodo.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Redirects with the ids restored in Page_Load and a fixed Opcion of 0.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa7/ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio) + "&Opcion=" + CStr(0))

    End Sub

    ''' <summary>
    ''' Fills both name labels from row 0, so an empty result throws. ViewState is always written
    ''' here: True for an unfinished study, otherwise the field's default False.
    ''' </summary>
    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio
        ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = ISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        If dsEstudio.TblEstudio.Item(0).terminado = False Then
            actualizarEstado = True
        End If
        ViewState("actualizarEstado") = actualizarEstado
    End Sub
End Class
