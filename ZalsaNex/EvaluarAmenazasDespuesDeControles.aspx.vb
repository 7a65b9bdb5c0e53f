Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
''' <summary>
''' Page for evaluating the threats of a study after controls. Every request restores its three ids
''' from hidden labels and the status flag from ViewState, because instance fields do not survive
''' postbacks.
''' </summary>
Public Class EvaluarAmenazasDespuesDeControles
    Inherits BasePage
    ''' <summary>
    ''' Set from the query string or restored from lblIdEmpresa. It is read by CargarRangos,
    ''' gvTipoImpacto_RowDataBound, the save and the redirects, so it must be filled before any of
    ''' them run.
    ''' </summary>
    Public idEmpresa As Integer
    ''' <summary>
    ''' Restored from lblidEstudio on each request; ConsultarAmenazas and the redirects pass it on.
    ''' </summary>
    Dim idEstudio As Integer
    ''' <summary>
    ''' Restored from lblIdEstudioAmenaza. gvTipoImpacto_DataBound reads this field, not a
    ''' parameter, so it must hold the current threat before the impact grid is bound.
    ''' </summary>
    Dim idEstudioAmenaza As Integer
    ''' <summary>
    ''' Becomes True only in ObtenerIdEmpresaPorIdEstudio, when the loaded study is not finished. It
    ''' is kept in ViewState so later ConsultarAmenazas calls on postbacks still see it.
    ''' </summary>
    Dim actualizarEstado As Boolean
    '''<summary>Ejecuta la lógica apropiada cada vez que se carga la página</summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request so an earlier error does not stay on screen; the handlers that
        ' catch ExceptionLogicaNegocio show it again.
        ucErroresLN.Visible = False
        InicializarVariables()
    End Sub
    '''<summary>Inicializa las variables</summary>
    Private Sub InicializarVariables()
        ' The query string is read only on the first load; postbacks rely on the labels filled at
        ' the end of this block.
        If Not IsPostBack Then
            lblFaltaImpactoEconomico.Visible = False
            ' ObtenerIdEmpresaPorIdEstudio must run before ConsultarAmenazas, because it sets
            ' actualizarEstado, which decides whether the study status is updated.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                idEmpresa = ObtenerIdEmpresaPorIdEstudio(idEstudio)
                ConsultarAmenazas(idEstudio)
            End If
            ' When IdEmpresa is present it overwrites the company id derived from the study. The
            ' frequency list and the impact grid are bound only in this branch.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarFrecuencias(idEmpresa)
                CargarRangos()
            End If
            ' Opening the page for a single threat shows its evaluation form straight away and
            ' disables the list so no other threat can be chosen.
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                idEstudioAmenaza = CInt(Request("IdEstudioAmenaza"))
                tblEvaluacion.Visible = True
                CargarEvaluacionAmenaza(idEstudioAmenaza)
                gvListaAmenaza.Enabled = False
            End If
            ' A parameter that was not supplied leaves its field at 0, so the label stores "0"
            ' rather than staying empty.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblidEstudio.Text = CStr(idEstudio)
            lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)

        End If
        ' Runs on every request; CInt throws if a label holds non-numeric text.
        If Not (lblIdEmpresa.Text = "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not (lblidEstudio.Text = "") Then
            idEstudio = CInt(lblidEstudio.Text)
        End If
        If Not (lblIdEstudioAmenaza.Text = "") Then
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        End If
        If Not IsNothing(ViewState("actualizarEstado")) Then
            actualizarEstado = CBool(ViewState("actualizarEstado"))
        End If

    End Sub

    ''' <summary>
    ''' Consulta las amenazas
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio al cual se le desea consultar las amenzas</param>
    Private Sub ConsultarAmenazas(ByVal idEstudio)
        Dim objSGR As ISistemaGestionRiesgosEtapaCuatro = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim lista As DsEstudioAmenaza = objSGR.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)
        gvListaAmenaza.DataSource = lista
        gvListaAmenaza.DataBind()

        Dim contador As Integer = lista.TblEstudioAmenaza.Count
        Dim contadorTerminadas As Integer = 0

        For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In lista.TblEstudioAmenaza.Rows
            If row.terminado Then
                contadorTerminadas = contadorTerminadas + 1
            End If
        Next
        Dim miSesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        ' And is not short-circuited, so both conditions are always evaluated. With the flag set
        ' and a profile other than 6: if 5 of 5 rows are finished, status 3 is written and the
        ' report links are shown; if 2 of 5 are finished, status 2 is written; if none are
        ' finished, nothing is written. An empty list gives 0 = 0 and counts as all finished. The
        ' Else branch shows the links without writing any status.
        If miSesion.IdPerfil <> 6 And _
            actualizarEstado = True Then
            If contadorTerminadas = contador Then
                lnkVerReporteCategoria.Visible = True
                lnkVerReporteGeneral.Visible = True
                objSGR.ActualizarEstadoEvaluarAmenazasDDControles(idEstudio, 3)
            ElseIf contadorTerminadas > 0 Then
                objSGR.ActualizarEstadoEvaluarAmenazasDDControles(idEstudio, 2)
            End If
        Else
            lnkVerReporteCategoria.Visible = True
            lnkVerReporteGeneral.Visible = True
        End If
       
    End Sub

    '''<summary>
    ''' Método que maneja la lógica cuando se desea
    '''realizar una acción sobre una fila determinada
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    '''</summary>
    Protected Sub gvListaAmenaza_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand
        ' Only ExceptionLogicaNegocio is caught here; any other exception propagates.
        Try
            ' CommandArgument carries the idEstudioAmenaza of the clicked row. Setting the field
            ' before CargarEvaluacionAmenaza lets the impact grid preselect that threat's saved
            ' criteria.
            If e.CommandName = "EVALUAR" Then
                lblFaltaImpactoEconomico.Visible = False
                idEstudioAmenaza = CInt(e.CommandArgument)
                tblEvaluacion.Visible = True
                tblAlternativas.Visible = False
                CargarEvaluacionAmenaza(idEstudioAmenaza)
                lblAmenazas.Visible = False
                gvListaAmenaza.Visible = False
                lnkVerReporteCategoria.Visible = False
                lnkVerReporteGeneral.Visible = False
                btnVolverDos.Visible = False
            ElseIf e.CommandName = "VER_ALTERNATIVAS" Then
                idEstudioAmenaza = CInt(e.CommandArgument)
                tblEvaluacion.Visible = False
                tblAlternativas.Visible = True
                CargarAlternativasDeAmenaza(idEstudioAmenaza)
                gvListaAmenaza.Enabled = False
                gvListaAmenaza.Visible = True
                lnkVerReporteCategoria.Visible = False
                lnkVerReporteGeneral.Visible = False
                btnVolverDos.Visible = False
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hace el manejo traducción del label
    ''' </summary>
    ''' <param name="e">Evento que se generó</param>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        ' The hidden lblSi holds the bound finished flag as text, which is compared with
        ' Boolean.TrueString ("True") to choose the localized yes or no text.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSiDB As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            If lblSiDB.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSi")))
            Else
                lblTerminado.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNo")))
            End If
        End If
    End Sub

    '''<summary>Carga la informacion de la evaluación de una amenaza</summary>
    ''' <param name="idEstudioAmenaza">Identificador unico de la amenaza</param>
    Private Sub CargarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer)
        ' Stored in the label because btnGuardar_Click takes the id from it rather than from the
        ' field.
        lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)
        Dim objSGR As ISistemaGestionRiesgosEtapaCuatro = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim datos As DsEstudioAmenaza
        datos = objSGR.CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(idEstudioAmenaza)
        ' Only the first returned row is read. A stored frequency of 0 means none was chosen, so
        ' the drop-down keeps its current selection. Assigning a value that is not in the list
        ' throws, and the empty Catch keeps the page loading in that case.
        If datos.TblEstudioAmenaza(0).idFrecuenciaDDControles <> 0 Then
            Try
                drpFrecuencia.SelectedValue = CStr(datos.TblEstudioAmenaza(0).idFrecuenciaDDControles)
            Catch ex As Exception

            End Try
        End If
        ' Rebinding the grid fires RowDataBound for each row and then DataBound, which preselects
        ' the criteria stored for the idEstudioAmenaza field.
        CargarRangos()
        ' These labels are parsed back with CInt on save, so they carry the inherent risk,
        ' probability and impact values unchanged between requests.
        lblAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & " " & datos.TblEstudioAmenaza(0).idAmenaza & ": " & datos.TblEstudioAmenaza(0).descripcionAmenaza
        lblRiesgoInherente.Text = CStr(datos.TblEstudioAmenaza(0).riesgoInherente)
        lblValorProbabilidad.Text = CStr(datos.TblEstudioAmenaza(0).valorProbabilidad)
        lblValorImpacto.Text = CStr(datos.TblEstudioAmenaza(0).valorImpacto)
    End Sub

    ''' <summary>
    ''' Carga la lista de frecuencias de amenaza
    ''' </summary>
    ''' <param name="idEmpresa">identificador unico de la empresa que está relacionada con el estudio.</param>
    Private Sub CargarFrecuencias(ByVal idEmpresa As Integer)
        Dim objConfiguracionSGR As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim datos As DsFrecuenciaOcurrencia = objConfiguracionSGR.ConsultarFrecuenciaAmenaza(idEmpresa)
        drpFrecuencia.DataSource = datos
        drpFrecuencia.DataTextField = datos.TblFrecuenciaOcurrenciaEmpresa.FrecuenciaColumn.ColumnName
        drpFrecuencia.DataValueField = datos.TblFrecuenciaOcurrenciaEmpresa.idFrecuenciaColumn.ColumnName
        drpFrecuencia.DataBind()
        ' The added empty item lets "no frequency" be selected; the save turns "" into 0.
        WebCambios.adicionaVacioADropDown(drpFrecuencia)
    End Sub

    ''' <summary>Carga los rangos relacionados a cada tipo de impacto</summary>
    Private Sub CargarRangos()
        ' Each row's first cell holds the impact type id. RowDataBound, DataBound and the save all
        ' parse or compare that cell text.
        Dim daoTipoNp As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoTipoImpacto
        Dim datos As DataSet = daoTipoNp.TipoImpactoEnRangoPerdida(idEmpresa)
        gvTipoImpacto.DataSource = datos
        gvTipoImpacto.DataBind()
    End Sub

    ''' <summary>
    ''' Maneja la lógica asociada al botón volver
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub VolverDos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolverDos.Click
        Response.Redirect("SeleccionControlesNecesarios.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Maneja la lógica asociada al botón guardar
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        lblFaltaImpactoEconomico.Visible = False
        Dim datos As New DsEstudioAmenaza
        Dim objSGR As ISistemaGestionRiesgosEtapaCuatro = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        ' A new single-row dataset is built, so only the columns assigned below reach
        ' GuardarEvaluacionAmenazaDDControles.
        datos.TblEstudioAmenaza.AddTblEstudioAmenazaRow(datos.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
        datos.TblEstudioAmenaza(0).idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)

        ' SelectedIndex is -1 only when the list has no items; in that case
        ' idFrecuenciaDDControles is left unassigned.
        If (drpFrecuencia.SelectedIndex > -1) Then
            If drpFrecuencia.SelectedValue.Trim <> "" Then
                datos.TblEstudioAmenaza(0).idFrecuenciaDDControles = CInt(drpFrecuencia.SelectedValue)
            Else
                datos.TblEstudioAmenaza(0).idFrecuenciaDDControles = 0
            End If
        End If

        Dim dao As New DaoRangoPerdida
        Dim idRangoSeleccionado As String
        
        ' Validation pass: only the row whose type id cell is "1" is mandatory. If its criterion
        ' is empty, nothing is written and the missing-impact label is shown.
        Dim hayCriterioDeImpacto As Boolean = True
        For Each Fila As GridViewRow In gvTipoImpacto.Rows
            If Fila.Cells(0).Text = "1" Then
                If CType(Fila.FindControl("drpCriterio"), DropDownList).SelectedValue.Trim = "" Then
                    datos.TblEstudioAmenaza(0).idRangoDDControles = 0
                    hayCriterioDeImpacto = False
                End If
            End If
        Next

        Dim datosRangoMasAlto As DataSet
        ' For each row with a selection, the stored criterion for that type is deleted and then
        ' the new one is inserted. Rows left empty are skipped and do not touch what is already
        ' stored for their type.
        If hayCriterioDeImpacto Then
            For Each Fila As GridViewRow In gvTipoImpacto.Rows
                idRangoSeleccionado = CType(Fila.FindControl("drpCriterio"), DropDownList).SelectedValue
                If idRangoSeleccionado <> String.Empty Then
                    dao.BorrarCriterioImpactoAmenzaEstudio(CInt(Fila.Cells(0).Text), idEstudioAmenaza, "D")
                    dao.InsertarCriterioImpactoAmenazaEstudio(CInt(idRangoSeleccionado), idEstudioAmenaza, "D", 0, 0)
                End If
            Next
            ' This must follow the inserts because it reads the criteria just written. The first
            ' returned row supplies RangoElegido, idRango and valorImpacto for both the dataset
            ' and ActualizarRangoSeleccionado.
            datosRangoMasAlto = dao.RangoMayorImpacto(idEmpresa, idEstudioAmenaza, "D")
            datos.TblEstudioAmenaza(0).idRangoDDControles = CInt(datosRangoMasAlto.Tables(0).Rows(0).Item("RangoElegido"))
            dao.ActualizarRangoSeleccionado(idEstudioAmenaza, _
                                            CInt(datosRangoMasAlto.Tables(0).Rows(0).Item("idRango")),
                                            CInt(datosRangoMasAlto.Tables(0).Rows(0).Item("RangoElegido")),
                                            CInt(datosRangoMasAlto.Tables(0).Rows(0).Item("valorImpacto")),
                                            "D")
        Else
            ' Returning here skips the service call entirely, and the evaluation form stays open
            ' for the user to complete.
            lblFaltaImpactoEconomico.Visible = True
            Return
        End If

        ' These values come from the labels filled by CargarEvaluacionAmenaza; this page does not
        ' change them.
        datos.TblEstudioAmenaza(0).riesgoInherente = CInt(lblRiesgoInherente.Text)
        datos.TblEstudioAmenaza(0).valorProbabilidad = CInt(lblValorProbabilidad.Text)
        datos.TblEstudioAmenaza(0).valorImpacto = CInt(lblValorImpacto.Text)
        datos.TblEstudioAmenaza(0).idEstudio = CInt(lblidEstudio.Text)
        ' The criterion rows above have already been written when this call runs; the Catch only
        ' reports the business error and keeps the save button visible.
        Try
            objSGR.GuardarEvaluacionAmenazaDDControles(datos)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnGuardar.Visible = True
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Maneja la lógica asociada al botón volver
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' "" matches the empty item added by adicionaVacioADropDown, so this clears the selection.
        drpFrecuencia.SelectedValue = ""
        lblExito.Visible = False
        btnGuardar.Visible = True
        btnVolver.Visible = True
        tblEvaluacion.Visible = False
        ' Querying again refreshes the finished column after a save and may update the study
        ' status through actualizarEstado.
        ConsultarAmenazas(idEstudio)
        gvListaAmenaza.Enabled = True
        gvListaAmenaza.Visible = True
        btnVolverDos.Visible = True
        lblAmenazas.Visible = True
    End Sub

    ''' <summary>
    ''' Maneja la lógica asociada al botón volver
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub VolverTres_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VolverTres.Click
        ' Cleared because CargarAlternativasDeAmenaza appends to the existing text instead of
        ' replacing it.
        txtAlternativas.Text = ""
        tblAlternativas.Visible = False
        ConsultarAmenazas(idEstudio)
        gvListaAmenaza.Enabled = True
        btnVolverDos.Visible = True
    End Sub

    '''<summary>Carga la información relacionada a las alternativas de una amenaza</summary>
    ''' <param name="idEstudioAmenaza">Identificador unico de la amenaza</param>
    Private Sub CargarAlternativasDeAmenaza(ByVal idEstudioAmenaza As Integer)
        lblIdEstudioAmenaza.Text = CStr(idEstudioAmenaza)
        Dim objSGR As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim datos As DsEstudioAmenazaAlternativa
        datos = objSGR.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)
        Dim filaAlternativa As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow
        For Each filaAlternativa In datos.TblEstudioAmenazaAlternativa.Rows
            ' Each alternative is preceded by a line break, so alternatives "A" and "B" give
            ' vbCrLf & "A" & vbCrLf & "B", and the text begins with an empty line.
            txtAlternativas.Text = txtAlternativas.Text & vbCrLf & filaAlternativa.alternativa
        Next
    End Sub

    ''' <summary>
    ''' Maneja la lógica asociada al botón reporte general por preguntas
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub lnkVerReporteGeneral_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerReporteGeneral.Click
        ' The company and study ids are passed on so the report page opens on the same study.
        Response.Redirect("VerReporteGeneralEvalAmenazasDDControles.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub


    ''' <summary>
    ''' Maneja la lógica asociada al botón reporte por categorias
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Protected Sub lnkVerReporteCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerReporteCategoria.Click
        ' Uses the same query string as the general report, only with a different target page.
        Response.Redirect("VerReporteEvalAmenazasDDControlesPorCategorias.aspx" & "?" & "IdEmpresa=" & idEmpresa & "&" & "IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Consulta la identificador unico de la empresa dado el identificador unico del Estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador unico del Estudio</param>
    Private Function ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Integer
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaUno = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datos As DsEstudio = logicaNegocio.CargarEstudio(idEstudio)
        ' Besides returning the company id, this fills the company and study name labels as a side
        ' effect.
        lblIdEmpresa.Text = CStr(datos.TblEstudio(0).idEmpresa)
        lblNombreEmpresa.Text = datos.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = datos.TblEstudio(0).nombreEstudio
        ' Only an unfinished study enables status updates. The value is written to both the field
        ' and ViewState because ConsultarAmenazas runs in this same request and again on later
        ' postbacks.
        If datos.TblEstudio(0).terminado = False Then
            actualizarEstado = True
            ViewState("actualizarEstado") = True
        End If
        ' The id is returned through the label text just assigned, so the label and the returned
        ' value always match.
        Return CInt(lblIdEmpresa.Text)
    End Function

    ''' <summary>
    ''' Maneja la lógica del Grid cuando ya esta cargado
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Private Sub gvTipoImpacto_DataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvTipoImpacto.DataBound

        ' Runs after every row has been bound and its drop-down filled, so setting SelectedValue
        ' here overrides the empty default chosen in RowDataBound.
        Dim daoRangoTipoImpacto As New DaoRangoPerdida
        Dim datosRangoImpacto As DataSet = daoRangoTipoImpacto.ConsultarRangoEnCriterioImpacto(idEstudioAmenaza, "D")
        Dim contador As Integer = 0
        For Each fila As GridViewRow In gvTipoImpacto.Rows
            For Each criterio As DataRow In datosRangoImpacto.Tables(0).Rows
                ' The cell text is compared with the column value through implicit conversion.
                ' Exit For keeps only the first matching criterion for each impact type.
                If fila.Cells(0).Text = criterio("idTipoImpacto") Then
                    CType(fila.FindControl("drpCriterio"), DropDownList).SelectedValue = CStr(criterio("idRango"))
                    Exit For
                End If
            Next
        Next

    End Sub

    '''<summary>
    ''' Maneja la lógica del Grid cuando se esta llenando
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    Private Sub gvTipoImpacto_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvTipoImpacto.RowDataBound
        ' This queries the ranges of a single impact type, so there is one data access call per
        ' grid row.
        Dim daoTipoNp As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoTipoImpacto
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim filaCriterio As DataTable = daoTipoNp.CriterioEnRangoPerdida(idEmpresa, CInt(e.Row.Cells(0).Text)).Tables(0)
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataSource = filaCriterio
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataTextField = "descripcion"
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataValueField = "idRango"
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataBind()
            WebCambios.adicionaVacioADropDown(CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList))
            ' Each row starts empty; gvTipoImpacto_DataBound then selects any stored criterion.
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).SelectedValue = ""

        End If
    End Sub
End Class
