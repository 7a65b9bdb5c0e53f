Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EstablecerRelacionObjetivosControlConEscenarios
    Inherits BasePage

#Region "Declaracion de campos"


    ''' <summary>
    ''' Instance fields last only for one request, so Page_Load refills them from the hidden labels
    ''' every time; the label text is what carries the keys from one postback to the next.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEscenario As Integer
    Dim idObjetivo As Integer
    Dim idEscenarioObjetivoEstudio As Integer
    Dim idEstudioEscenario As Integer


#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so that an error list from a failed save on the
        ' previous postback does not stay on screen; the catch blocks of the button handlers turn
        ' it back on.
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            '1.1. Si la siguiente condición se cumple es porque viene desde la página de Estudio Escenario o viene de una relación y...


            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            ' On first load the data lookup and both grid fills happen only when the query string
            ' carries IdEstudioEscenario; without it, neither grid is bound on this request.
            If Not IsNothing(Request("IdEstudioEscenario")) Then
                'se trata de guardar directamente la relación
                idEstudioEscenario = Request("IdEstudioEscenario")
                ' Must run before the two fills. It sets the idEscenario field and lblIdEscenario
                ' that LlenarRelacionEscenarioObjetivo receives, and called later the left grid
                ' would be queried with idEscenario still 0.
                ConsultarDatosEscenarioAndEstudioPoridEstudioEscenario(idEstudioEscenario)
                LlenarRelacionEscenarioObjetivo(idEscenario, idEstudioEscenario)
                LlenarRelacionEstudioEscenarioObjetivo(idEstudioEscenario)

            End If

            '1.2. LLenado de campos ocultos con datos tomados desde la otras páginas del sistema
            lblIdEmpresa.Text = Request("IdEmpresa")
            ' Together with the line above, these copies run after the lookup. The query-string
            ' IdEmpresa and IdEstudio therefore replace the values that
            ' ConsultarDatosEscenarioAndEstudioPoridEstudioEscenario and ObtenerIdEmpresa wrote
            ' into lblIdEmpresa and lblIdEstudio.
            lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
            lblIdEstudio.Text = Request("IdEstudio")

        End If

        '2.1 Se cargan las variables de las llaves primarias consigo desde los campos Lable de esta página

        If Not lblIdEmpresa.Text = "" Then
            ' The empty-text guards are needed because the implicit String-to-Integer conversion
            ' throws on an empty string; text that is not numeric would still throw here.
            idEmpresa = lblIdEmpresa.Text

        End If

        If Not lblIdEstudioEscenario.Text = "" Then
            idEstudioEscenario = lblIdEstudioEscenario.Text

        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = lblIdEstudio.Text

        End If

        ' lblIdEscenario is filled only by ConsultarDatosEscenarioAndEstudioPoridEstudioEscenario.
        ' On a page opened without IdEstudioEscenario it stays empty and idEscenario stays 0.
        If Not lblIdEscenario.Text = "" Then
            idEscenario = lblIdEscenario.Text
        End If

    End Sub

    ''' <summary>
    ''' Reads the study-scenario record, copies its study and scenario ids into both the hidden
    ''' labels and the fields, then fills the company and study labels through ObtenerIdEmpresa and
    ''' builds the scenario caption. Only row 0 is read, so an id with no record makes the indexer
    ''' throw instead of leaving the page blank.
    ''' </summary>
    Public Sub ConsultarDatosEscenarioAndEstudioPoridEstudioEscenario(ByVal idEstudioEscenario As Integer)
        'Código que consulta el estudio dentro de la Base de datos para cargar los datos dentro de la página mientras se va presentando
        Dim dsEstudioEscenario As DsEstudioEscenario

        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dsEstudioEscenario = servicio.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        lblIdEstudio.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEstudio
        lblIdEscenario.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEscenario

        idEstudio = lblIdEstudio.Text
        ObtenerIdEmpresa(idEstudio)

        idEscenario = lblIdEscenario.Text
        ' The caption is the localized "lblEscenario" resource text, followed by ": " and the
        ' scenario description from the same record.
        lblEscenario.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEscenario")) + ": " + dsEstudioEscenario.TblEstudioEscenario(0).descripcionEscenario

    End Sub

    ''' <summary>
    ''' Binds the left grid, whose rows the assign handlers turn into new records, to the service
    ''' result for the scenario and study-scenario pair. When the first table has no rows, the grid
    ''' is hidden and a localized no-relation message is shown in its place.
    ''' </summary>
    Private Sub LlenarRelacionEscenarioObjetivo(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEscenarioObjetivo As DsEscenarioObjetivo = servicio.ConsultarRelacionEscenarioObjetivoYNoEstudio(idEscenario, idEstudioEscenario)

        If dsEscenarioObjetivo.Tables(0).Rows.Count <= 0 Then
            gvListaEscenarioObjetivos.Visible = False
            lblNoRelacion.Visible = True
            lblNoRelacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteRelacion"))
        Else
            gvListaEscenarioObjetivos.DataSource = dsEscenarioObjetivo
            gvListaEscenarioObjetivos.DataBind()
            gvListaEscenarioObjetivos.Visible = True
            lblNoRelacion.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Binds the right grid to the objectives the service returns for the study-scenario; its
    ''' hidden lblIdEscenarioObjetivoEstudio labels supply the ids the unassign handlers send for
    ''' deletion. Unlike the left grid, an empty result shows no message, and the grid is always
    ''' made visible.
    ''' </summary>
    Private Sub LlenarRelacionEstudioEscenarioObjetivo(ByVal idEstudioEscenario As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEscenarioObjetivoEstudio As DSEscenarioObjetivoEstudio = servicio.ConsultarObjetivosPorIdEstudioEscenario(idEstudioEscenario)

        gvListaEstudioEscenarioObjetivo.DataSource = dsEscenarioObjetivoEstudio
        gvListaEstudioEscenarioObjetivo.DataBind()
        gvListaEstudioEscenarioObjetivo.Visible = True

    End Sub

    ''' <summary>
    ''' The sender's NamingContainer is its GridViewRow, and that row's hidden lblIdObjetivo gives
    ''' the objective id whose detail text fills txtDetalleObjetivo. Only row 0 of the lookup is
    ''' read, so an id with no record throws. The check state itself is not stored here;
    ''' btnAsignarObjetivo_Click reads the checkboxes directly.
    ''' </summary>
    Protected Sub chkSeleccionarObjetivo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objetivo As CheckBox = CType(sender, CheckBox)
        Dim fila As GridViewRow = objetivo.NamingContainer
        Dim identificador As Label = CType(fila.FindControl("lblIdObjetivo"), Label)
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        identificador.Visible = False
        idObjetivo = identificador.Text

        Dim dsObjetivoControl As DsObjetivoControl = servicio.BuscarObjetivoControlPorIdentificador(idObjetivo)
        txtDetalleObjetivo.Text = dsObjetivoControl.TblObjetivoControl(0).detalleObjetivo
        ' Returns focus to the clicked checkbox when the page is rendered again.
        objetivo.Focus()
    End Sub

    ''' <summary>
    ''' Assigns every objective in the left grid, checked or not, building one
    ''' TblEscenarioObjetivoEstudio row per grid row and saving them all in one service call. On
    ''' ExceptionLogicaNegocio the error control is shown and the method exits before rebinding, so
    ''' both grids keep their current contents. On success both grids are rebound from the service.
    ''' </summary>
    Protected Sub btnAsignarTodosObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAsignarTodosObjetivos.Click
        Dim dsEscenarioObjetivoEstudio As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
        Dim indice As Integer = 0

        For Each fila As GridViewRow In Me.gvListaEscenarioObjetivos.Rows

            Dim lblIdEscenarioObjetivo As Label = CType(fila.FindControl("lblIdEscenarioObjetivo"), Label)
            ' Each pass appends exactly one row, so indice always equals the position of the row
            ' just added; for a grid of 3 rows the new rows land at positions 0, 1 and 2.
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.AddTblEscenarioObjetivoEstudioRow(dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.NewTblEscenarioObjetivoEstudioRow)
            ' idEscenarioObjetivoEstudio is set to 0 on every new row. idEstudioEscenario comes
            ' from the field that Page_Load refilled, and the label text for idEscenarioObjetivo
            ' is converted implicitly to Integer.
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivoEstudio = 0
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudioEscenario = idEstudioEscenario
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivo = lblIdEscenarioObjetivo.Text
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudio = CType(lblIdEstudio.Text, Integer)

            indice = indice + 1

        Next

        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Try
            ' An empty left grid still reaches this call, with a table of zero rows.
            servicio.GuardarRelacionEscenarioObjetivoEnEstudio(dsEscenarioObjetivoEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            lblExito.Visible = True
            lblNoSeleccion.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        LlenarRelacionEscenarioObjetivo(idEscenario, idEstudioEscenario)
        LlenarRelacionEstudioEscenarioObjetivo(idEstudioEscenario)

    End Sub

    ''' <summary>
    ''' Works like btnAsignarTodosObjetivos_Click, but adds only the checked rows of the left grid.
    ''' The visibility of lblNoSeleccion then doubles as the "nothing selected" flag that decides
    ''' which message is shown.
    ''' </summary>
    Protected Sub btnAsignarObjetivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAsignarObjetivo.Click
        Dim chkSeleccion As CheckBox
        Dim dsEscenarioObjetivoEstudio As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
        Dim indice As Integer = 0

        For Each fila As GridViewRow In Me.gvListaEscenarioObjetivos.Rows

            chkSeleccion = CType(fila.FindControl("chkSeleccionarObjetivo"), CheckBox)

            ' Any unchecked row turns the no-selection message on, and it is turned off again
            ' below if at least one row was checked, so it survives only when indice stays 0.
            ' Example: 3 rows with 1 checked end with indice 1 and the message hidden; 3 rows with
            ' none checked end with indice 0 and the message visible.
            If chkSeleccion.Checked Then

                Dim lblIdEscenarioObjetivo As Label = CType(fila.FindControl("lblIdEscenarioObjetivo"), Label)
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.AddTblEscenarioObjetivoEstudioRow(dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.NewTblEscenarioObjetivoEstudioRow)
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivoEstudio = 0
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudioEscenario = idEstudioEscenario
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivo = lblIdEscenarioObjetivo.Text
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudio = CType(lblIdEstudio.Text, Integer)

                indice = indice + 1
            Else
                lblNoSeleccion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSeleccion"))
                lblNoSeleccion.Visible = True
            End If

        Next

        If indice <> 0 Then
            lblNoSeleccion.Visible = False
        End If

        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Try
            ' The save is skipped when nothing was checked, but the success text is still loaded;
            ' it is shown only when the no-selection message is hidden.
            If dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Rows.Count > 0 Then
                servicio.GuardarRelacionEscenarioObjetivoEnEstudio(dsEscenarioObjetivoEstudio)
            End If
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            If lblNoSeleccion.Visible Then
                lblExito.Visible = False
            Else
                lblNoSeleccion.Visible = False
                lblExito.Visible = True

            End If
            ' btnVolver is made visible whether or not anything was saved.
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        LlenarRelacionEscenarioObjetivo(idEscenario, idEstudioEscenario)
        LlenarRelacionEstudioEscenarioObjetivo(idEstudioEscenario)
    End Sub

    ''' <summary>
    ''' The unassign counterpart of btnAsignarObjetivo_Click, working over the right grid. Each
    ''' checked row contributes its idEscenarioObjetivoEstudio and idEstudio, while
    ''' idEstudioEscenario and idEscenarioObjetivo are not assigned, and the dataset goes to
    ''' EliminarObjetivosEstudio. The message logic is the same: the no-selection text stays visible
    ''' only when no row was checked.
    ''' </summary>
    Protected Sub btnDesasignarObjetivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesasignarObjetivo.Click
        Dim chkSeleccion As CheckBox
        Dim dsEscenarioObjetivoEstudio As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
        Dim indice As Integer = 0

        For Each fila As GridViewRow In Me.gvListaEstudioEscenarioObjetivo.Rows

            chkSeleccion = CType(fila.FindControl("chkDesmarcarObjetivo"), CheckBox)

            If chkSeleccion.Checked Then

                Dim lblIdEscenarioObjetivoEstudio As Label = CType(fila.FindControl("lblIdEscenarioObjetivoEstudio"), Label)
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.AddTblEscenarioObjetivoEstudioRow(dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.NewTblEscenarioObjetivoEstudioRow)
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivoEstudio = lblIdEscenarioObjetivoEstudio.Text
                dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudio = CType(lblIdEstudio.Text, Integer)

                indice = indice + 1
            Else
                lblNoSeleccion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSeleccion"))
                lblNoSeleccion.Visible = True
            End If

        Next

        If indice <> 0 Then
            lblNoSeleccion.Visible = False
        End If

        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Try
            ' Unlike the assign handler, this call has no row-count guard, so the service is
            ' called with an empty table when nothing was checked.
            servicio.EliminarObjetivosEstudio(dsEscenarioObjetivoEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito"))
            If lblNoSeleccion.Visible Then
                lblExito.Visible = False
            Else
                lblNoSeleccion.Visible = False
                lblExito.Visible = True

            End If
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        LlenarRelacionEscenarioObjetivo(idEscenario, idEstudioEscenario)
        LlenarRelacionEstudioEscenarioObjetivo(idEstudioEscenario)

    End Sub

    ''' <summary>
    ''' Unassigns every objective listed in the right grid, whatever its checkbox shows. It sends
    ''' one row per grid row with only idEscenarioObjetivoEstudio and idEstudio set, and indice
    ''' tracks the row just added as in the assign-all handler.
    ''' </summary>
    Protected Sub btnDesasignarTodosObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesasignarTodosObjetivos.Click
        Dim chkSeleccion As CheckBox
        Dim dsEscenarioObjetivoEstudio As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
        Dim indice As Integer = 0

        For Each fila As GridViewRow In Me.gvListaEstudioEscenarioObjetivo.Rows

            chkSeleccion = CType(fila.FindControl("chkDesmarcarObjetivo"), CheckBox)

            Dim lblIdEscenarioObjetivoEstudio As Label = CType(fila.FindControl("lblIdEscenarioObjetivoEstudio"), Label)
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.AddTblEscenarioObjetivoEstudioRow(dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.NewTblEscenarioObjetivoEstudioRow)
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEscenarioObjetivoEstudio = lblIdEscenarioObjetivoEstudio.Text
            dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio(indice).idEstudio = CType(lblIdEstudio.Text, Integer)

            indice = indice + 1

        Next

        Dim servicio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Try
            servicio.EliminarObjetivosEstudio(dsEscenarioObjetivoEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito"))
            lblExito.Visible = True
            lblNoSeleccion.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        LlenarRelacionEscenarioObjetivo(idEscenario, idEstudioEscenario)
        LlenarRelacionEstudioEscenarioObjetivo(idEstudioEscenario)

    End Sub

    ''' <summary>
    ''' The navigation buttons pass the current keys on in the query string. idEmpresa and
    ''' idEstudioEscenario come from the fields that Page_Load refilled on this postback, and
    ''' IdEstudio comes straight from the lblIdEstudio label.
    ''' </summary>
    Protected Sub btnMantenimientoObjetivos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoObjetivos.Click
        Response.Redirect("../Configuracion/ListarObjetivoControl.aspx?IdEstudioEscenario=" & idEstudioEscenario & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnMantenimientoRelaciones_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoRelaciones.Click
        Response.Redirect("../Configuracion/EstablecerRelEscenarioObjetivo.aspx?IdEstudioEscenario=" & idEstudioEscenario & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' ListarEscenariosEstudio receives only IdEstudio and IdEmpresa; the study-scenario id is
        ' not passed back.
        Response.Redirect("ListarEscenariosEstudio.aspx?IdEstudio=" & lblIdEstudio.Text & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Although it receives only the study id, it fills the company id, company name and study name
    ''' labels from row 0 of the loaded study. A study id with no record throws at the indexer. On
    ''' first load, the lblIdEmpresa value written here is then replaced by the query-string copy in
    ''' Page_Load.
    ''' </summary>
    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)

        Dim dsEstudio As DsEstudio

        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = servicio.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio

    End Sub


End Class
