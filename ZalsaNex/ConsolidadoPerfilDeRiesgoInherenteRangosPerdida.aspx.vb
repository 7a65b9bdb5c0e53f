' Shows the loss ranges for one level of the inherent risk profile, for a study, a risk category
' or an organizational area. The user can list the threats behind a chosen range and go back to
' the matching consolidated page. On the first request the query string picks the element and the
' level, and the company is resolved from that element. Names are then loaded, the grid and report
' are bound, and every identifier is written to label text so later postbacks can read it back.
' Page_Load restores those fields on each request before the row command or back button handlers
' run. Those handlers pick their service call or target page from the same two switches, elemento
' and vistaRiesgo.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes

Public Class ConsolidadoPerfilDeRiesgoInherenteRangosPerdida
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on every request and are refilled in Page_Load, from the query
    ''' string on first load and from the label texts on postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    Dim idNivel As Integer
    Dim idEstudio As Integer
    Dim idCategoria As Integer
    Dim idArea As Integer
    ''' <summary>
    ''' Set to 1 for a study, 2 for a risk category and 3 for an area. It stays 0 when none of those
    ''' keys is in the query string; the grid queries and route labels then treat it like an area,
    ''' while the back button does nothing.
    ''' </summary>
    Dim elemento As Integer
    ''' <summary>
    ''' Set to 1 for the general view and 2 when results are narrowed to a type of process. On later
    ''' requests it is derived from whether the stored type-process id is nonzero.
    ''' </summary>
    Dim vistaRiesgo As Integer
#Region "Page Load"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' First load only. idNivel and idTipoProceso are read before the element blocks because
        ' ConsultarRangosPerdidaPerfilRiesgoInherente reads both of them.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")
                vistaRiesgo = 2
                CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If
            If Not IsNothing(Request("IdNivel")) Then
                idNivel = Request("IdNivel")
            End If

            ' Each element block sets elemento and its id before calling
            ' obtenerIdentificadorEmpresa, which branches on both. If more than one key is
            ' present, every block runs, the grid is bound once per block, and the last block
            ' decides elemento.
            If Not IsNothing(Request("IdEstudio")) Then
                elemento = 1
                idEstudio = Request("IdEstudio")
                ' The company id comes back as label text and converts implicitly to Integer on
                ' the next line, where it feeds the company name lookup.
                lblIdEmpresa.Text = obtenerIdentificadorEmpresa()
                idEmpresa = lblIdEmpresa.Text
                CargarNombreEmpresa(idEmpresa)
                ConsultarRangosPerdidaPerfilRiesgoInherente()
            End If
            If Not IsNothing(Request("IdCategoria")) Then
                elemento = 2
                idCategoria = Request("IdCategoria")
                lblIdEmpresa.Text = obtenerIdentificadorEmpresa()
                idEmpresa = lblIdEmpresa.Text
                CargarNombreEmpresa(idEmpresa)
                ConsultarRangosPerdidaPerfilRiesgoInherente()
            End If
            If Not IsNothing(Request("IdArea")) Then
                elemento = 3
                idArea = Request("IdArea")
                lblIdEmpresa.Text = obtenerIdentificadorEmpresa()
                idEmpresa = lblIdEmpresa.Text
                CargarNombreEmpresa(idEmpresa)
                ConsultarRangosPerdidaPerfilRiesgoInherente()
            End If
            ' Every id is stored in label text so it survives postbacks; ids that were never set
            ' are written as 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdCategoria.Text = idCategoria
            lblIdArea.Text = idArea
            lblIdTipoProceso.Text = idTipoProceso
            lblIdNivel.Text = idNivel
            lblElemento.Text = elemento
        End If
        ' Runs on every request, including the first, and restores the fields from the labels.
        ' This way event handlers, which fire after Page_Load, see the ids chosen on first load.
        If lblElemento.Text <> "" Then
            elemento = CType(lblElemento.Text, Integer)
        End If
        ' A stored type-process id other than "0" selects the filtered view and shows exactly one
        ' breadcrumb label for the element. Example: lblIdTipoProceso "4" with elemento 2 gives
        ' vistaRiesgo 2 and shows lblRutaCategoriaTP.
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CType(lblIdTipoProceso.Text, Integer)
            If (lblIdTipoProceso.Text <> "0") Then
                vistaRiesgo = 2
                lblPasoTipoProceso.Visible = True
                If (elemento = 1) Then
                    lblRutaProcesoTP.Visible = True
                ElseIf (elemento = 2) Then
                    lblRutaCategoriaTP.Visible = True
                Else
                    lblRutaAreaTP.Visible = True
                End If
            Else
                vistaRiesgo = 1
                lblPasoGeneral.Visible = True
                If (elemento = 1) Then
                    lblRutaProcesoGeneral.Visible = True
                ElseIf (elemento = 2) Then
                    lblRutaCategoriaGeneral.Visible = True
                Else
                    lblRutaAreaGeneral.Visible = True
                End If
            End If
        Else
            ' Having no stored type-process id at all falls back to the general view, the same as
            ' an id of 0.
            vistaRiesgo = 1
            lblPasoGeneral.Visible = True
            If (elemento = 1) Then
                lblRutaProcesoGeneral.Visible = True
            ElseIf (elemento = 2) Then
                lblRutaCategoriaGeneral.Visible = True
            Else
                lblRutaAreaGeneral.Visible = True
            End If
        End If
        ' The remaining ids are restored only when their label has text; otherwise the field keeps
        ' its zero default.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdNivel.Text <> "" Then
            idNivel = CType(lblIdNivel.Text, Integer)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If
        If lblIdCategoria.Text <> "" Then
            idCategoria = CType(lblIdCategoria.Text, Integer)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CType(lblIdArea.Text, Integer)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Shows the localized caption plus the type-of-process name. It reads row 0 of the loaded
    ''' table, so the id must match an existing record.
    ''' </summary>
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim configurador As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsTipoMacroproceso As DsTipoMacroproceso
        dsTipoMacroproceso = configurador.CargarTipoMacroproceso(idTipoProceso)
        lblNombreTipoProceso.Text = CType(GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO, String)
        lblNombreTipoProceso.Visible = True
    End Sub
#Region "obtenerIdentificadorEmpresa"
    ''' <summary>
    ''' Loads the element selected by elemento, fills its caption label and returns the owning
    ''' company id as the text placed in lblIdEmpresa. Returns 0 when elemento is not 1, 2 or 3. The
    ''' matching id field must already be set.
    ''' </summary>
    Protected Function obtenerIdentificadorEmpresa()
        If (elemento = 1) Then
            Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
            Dim dsEstudio As DsEstudio
            sistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
            dsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
            lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
            lblProceso.Text = CType(GetGlobalResourceObject("Idioma", "lblProceso") & ":  " & dsEstudio.TblEstudio(0).idEstudio & " " & dsEstudio.TblEstudio(0).nombreEstudio, String)
            Return lblIdEmpresa.Text
        ElseIf (elemento = 2) Then
            Dim configuradorElementoSGR As IConfiguracionElementoSGR
            Dim dsCategoria As DsCategoriaRiesgo
            configuradorElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
            dsCategoria = configuradorElementoSGR.CargarCategoria(idCategoria)
            lblIdEmpresa.Text = dsCategoria.TblCategoriaRiesgo(0).idEmpresa
            lblCategoria.Text = CType(GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & dsCategoria.TblCategoriaRiesgo(0).idCategoriaRiesgo & " " & dsCategoria.TblCategoriaRiesgo(0).descripcionCategoria, String)
            Return lblIdEmpresa.Text
        ElseIf (elemento = 3) Then
            Dim configuradorEmpresa As IConfiguracionEmpresa
            Dim dsAreaOrganizacional As DsAreaOrganizacional
            configuradorEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
            dsAreaOrganizacional = configuradorEmpresa.CargarAreaOrganizacional(idArea)
            lblArea.Text = CType(GetGlobalResourceObject("Idioma", "lblArea") & ":  " & dsAreaOrganizacional.TblAreaOrganizacional(0).idArea & " " & dsAreaOrganizacional.TblAreaOrganizacional(0).nombreArea, String)
            lblIdEmpresa.Text = dsAreaOrganizacional.TblAreaOrganizacional(0).idEmpresa
            Return lblIdEmpresa.Text
        End If
        Return 0
    End Function
#End Region
#Region "CargarNombreEmpresa"
    ''' <summary>
    ''' Fills the company name from the first row returned for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configurador As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = configurador.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
#End Region

#Region "Consultar Rangos de Perdida del Perfil de Riesgo Inherente"
    ' Método que se utiliza para consultar los rangos de perdida  asociados a 
    ' un nivel del perfil de riesgo inherente
    Protected Sub ConsultarRangosPerdidaPerfilRiesgoInherente()

        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente
        Dim dsRangoPerdida As DsRangoPerdidaEstudio
        consolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)
        ' Two switches choose the service query. In the general view only the element id and level
        ' are passed. In the type-process view, category and area also pass idTipoProceso, while a
        ' study uses the same query in both views. Example: vistaRiesgo 2, elemento 3, idArea 7,
        ' idNivel 2 and idTipoProceso 4 call the area query with (7, 2, 4).
        If vistaRiesgo = 1 Then
            If elemento = 1 Then
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(idEstudio, idNivel)
            ElseIf elemento = 2 Then
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(idCategoria, idNivel)
            Else
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(idArea, idNivel)
            End If
        Else
            If elemento = 1 Then
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(idEstudio, idNivel)
            ElseIf elemento = 2 Then
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(idCategoria, idNivel, idTipoProceso)
            Else
                dsRangoPerdida = consolidadoRiesgoInherente.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(idArea, idNivel, idTipoProceso)
            End If
        End If
        ' Binding must come before the header styling, because HeaderRow is only available after
        ' DataBind.
        gvRangoPerdida.DataSource = dsRangoPerdida
        gvRangoPerdida.DataBind()
        ' Colours the fourth header cell by level; levels outside 1 to 4 leave its default style.
        ' With idNivel 2 the cell gets a yellow background and black text.
        Select Case idNivel
            Case 1
                gvRangoPerdida.HeaderRow.Cells(3).BackColor = Drawing.Color.Red
                gvRangoPerdida.HeaderRow.Cells(3).ForeColor = Drawing.Color.Black
            Case 2
                gvRangoPerdida.HeaderRow.Cells(3).BackColor = Drawing.Color.Yellow
                gvRangoPerdida.HeaderRow.Cells(3).ForeColor = Drawing.Color.Black
            Case 3
                gvRangoPerdida.HeaderRow.Cells(3).BackColor = Drawing.Color.Green
                gvRangoPerdida.HeaderRow.Cells(3).ForeColor = Drawing.Color.White
            Case 4
                gvRangoPerdida.HeaderRow.Cells(3).BackColor = Drawing.Color.Orange
                gvRangoPerdida.HeaderRow.Cells(3).ForeColor = Drawing.Color.Black
        End Select
        ' Hands the current filter ids to the report hosted by rvReportePerfilRIPorRangosPerdida;
        ' the company id is not among them.
        Dim reporte As ReporteGraficaPerfilRIPorRangoPerdida = CType(rvReportePerfilRIPorRangosPerdida.Report, ReporteGraficaPerfilRIPorRangoPerdida)
        reporte.IdTipoProceso = idTipoProceso
        reporte.IdNivel = idNivel
        reporte.IdEstudio = idEstudio
        reporte.IdCategoria = idCategoria
        reporte.IdArea = idArea

    End Sub
#End Region
#Region "Cuando se da click en cada fila del grid"
    ' Se genera el submódulo donde se visualizarán las amenazas 
    ' asociadas a un rango de pérdida 
    Protected Sub gvRangoPerdida_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRangoPerdida.RowCommand
        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        Dim dsRangoPerdidaPerfil As New DsRangoPeridaPerfil
        consolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)

        ' Only the VER command is handled. Its argument is the loss range id of the clicked row,
        ' converted to Integer.
        If e.CommandName = "VER" Then
            Dim id As Integer = CType(e.CommandArgument, Integer)
            ' The threat query follows the same branch rules as
            ' ConsultarRangosPerdidaPerfilRiesgoInherente, with the range id added as the first
            ' argument.
            If vistaRiesgo = 1 Then
                If elemento = 1 Then
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(id, idNivel, idEstudio)
                ElseIf elemento = 2 Then
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria(id, idNivel, idCategoria)
                Else
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea(id, idNivel, idArea)
                End If
            Else
                If elemento = 1 Then
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(id, idNivel, idEstudio)
                ElseIf elemento = 2 Then
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso(id, idNivel, idCategoria, idTipoProceso)
                Else
                    dsEstudioAmenaza = consolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso(id, idNivel, idArea, idTipoProceso)
                End If
            End If
            gvListaAmenazas.DataSource = dsEstudioAmenaza
            gvListaAmenazas.DataBind()
            ' The threat list and its label become visible only after a range has been picked.
            gvListaAmenazas.Visible = True
            lblAmenazas.Visible = True
            ' Re-runs the range query so the grid, its header colour and the report filters are
            ' set again on this postback.
            ConsultarRangosPerdidaPerfilRiesgoInherente()
        End If

    End Sub
#End Region
#Region "Volver"
    'Volver a la vista del Perfil de Riesgo Inherente por Niveles Totales
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the consolidated page of the same element. The general view passes
        ' claseRiesgo=1, and the type-process view passes IdTipoProceso instead. With elemento 0
        ' no branch matches and no redirect happens, so the page simply renders again.
        If vistaRiesgo = 1 Then
            If elemento = 1 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorProceso.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
            ElseIf elemento = 2 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorCategoria.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
            ElseIf elemento = 3 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorArea.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
            End If
        Else
            If elemento = 1 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
            ElseIf elemento = 2 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
            ElseIf elemento = 3 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherentePorArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
            End If
        End If

    End Sub
#End Region

End Class
