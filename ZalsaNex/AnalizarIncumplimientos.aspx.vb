Imports System.Web.UI.WebControls
Imports System.Drawing
Imports Com.Alvozo.Reportes
Imports Telerik.ReportViewer
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI

''' <summary>
''' Shows, for a study's current monitoring, a matrix of areas and offices against noncompliance
''' reasons, with a count per cell and a total per row, plus a pie report for one selected row. On
''' each request Load rebuilds the ids, from the request on first load and from hidden labels
''' afterwards, then resolves the monitoring, builds the grid, loads the study name and may update
''' the study's state. Each area or office link posts back to this page with a row number. That
''' number drives the report parameters, the no-data message and the area and office caption. The
''' ids are restored during Load, before click events, so the back and report buttons can put them
''' into their redirect URLs.
''' </summary>
Public Class AnalizarIncumplimientos
    Inherits BasePage

    ''' <summary>
    ''' Page fields do not survive between requests, so InicializarVariables restores these ids from
    ''' the hidden labels on every request.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idMonitoreo As Integer
    ''' <summary>
    ''' Zero-based index of the matrix row whose report is shown; it comes from the numeroFila
    ''' request value set by the row links and is 0 when absent.
    ''' </summary>
    Private numeroFila As Integer

    ''' <summary>
    ''' CargarNombreEstudio sets this to True only for an unfinished study; it starts False on each
    ''' request, so ManejarEstadoAnalisisIncumplimientos must run after CargarNombreEstudio.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        InicializarVariables()
    End Sub

    Private Sub InicializarVariables()
        ' An absent value leaves the id at 0, so the labels hold "0" rather than "" and the study
        ' block below still runs; lblIdMonitoreo gets 0 here because the monitoring is resolved
        ' later.
        If (Not IsPostBack) Then
            ' Request.Item searches the query string, form, cookies and server variables; the
            ' string is converted implicitly to Integer, so a non-numeric value raises an
            ' exception.
            If (Not IsNothing(Request.Item("IdEmpresa"))) Then idEmpresa = Request.Item("IdEmpresa")
            If (Not IsNothing(Request.Item("IdEstudio"))) Then idEstudio = Request.Item("IdEstudio")

            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdMonitoreo.Text = idMonitoreo
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
            ' Order matters: CrearMatriz queries with the monitoring id resolved here, and
            ' CargarNombreEstudio must set actualizarEstado before the state handler reads it.
            ConsultarMonitoreoActual(idEstudio)
            ' The matrix is rebuilt on every request, postbacks included, because its link buttons
            ' and labels are added at runtime.
            CrearMatriz()
            CargarNombreEstudio(idEstudio)
            ManejarEstadoAnalisisIncumplimientos(idEstudio)
        End If

        ' ConsultarMonitoreoActual has already written the resolved id to this label, so this
        ' re-read yields the same value.
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = CInt(lblIdMonitoreo.Text)
        End If

        ' numeroFila is not kept in a label; it is read from the request each time, and row 0 is
        ' used when it is missing.
        If (Not IsNothing(Request.Item("numeroFila"))) Then numeroFila = Request.Item("numeroFila")
        lblNumeroFila.Text = numeroFila
        GenerarReporte()
        habilitarControles()
    End Sub

    ''' <summary>
    ''' For profile 6 the report drop-down is added to the inherited ControlesExcluidosReadOnly
    ''' list; the list is returned in every case.
    ''' </summary>
    Function habilitarControles()
        Dim infoSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If infoSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Takes the first row of the current-monitoring result as the monitoring in use; an empty
    ''' result throws on the index.
    ''' </summary>
    Private Sub ConsultarMonitoreoActual(ByVal idEstudio As Integer)
        Dim dsMonitoreo As DsMonitoreo
        Dim servConstMonitoreo As ISistemaGestionRiesgosEtapaSiete
        servConstMonitoreo = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        dsMonitoreo = servConstMonitoreo.CargarMonitoreoActual(idEstudio)
        idMonitoreo = dsMonitoreo.TblMonitoreo(0).idMonitoreo
        lblIdMonitoreo.Text = idMonitoreo

    End Sub

    ''' <summary>
    ''' Binds the reasons list, then builds a DataTable with one row per study area or office and
    ''' one column per reason, and binds it to gvMatriz. Each reason cell gets its count from the
    ''' service, and the row total is added in code after binding.
    ''' </summary>
    Private Sub CrearMatriz()
        Dim servConsultarTableros As ISistemaGestionRiesgosEtapaSiete
        servConsultarTableros = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim dsMotivoIncumplimiento As DsMotivoIncumplimiento
        dsMotivoIncumplimiento = servConsultarTableros.ConsultarMotivosIncumplimientoPorIDMonitoreo(idMonitoreo)
        gvListaMotivos.DataSource = dsMotivoIncumplimiento
        gvListaMotivos.DataBind()
        Dim dsAreasOficinas As DsEstudioOficina = servConsultarTableros.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)
        'Construyo la matriz 
        Dim matrizIncumplimientos As New DataTable
        Dim tipoEntero As Type = Type.GetType("System.Int32")
        Dim tipoCadena As Type = Type.GetType("System.String")
        ' " " and "  " differ only in their number of spaces, so the DataTable accepts them as
        ' separate column names while both headers look blank.
        Dim lblId As String = " "
        Dim lblArea As String = Me.GetGlobalResourceObject("Idioma", "lblId")
        Dim lblNombreArea As String = Me.GetGlobalResourceObject("Idioma", "lblArea")
        Dim lblIdOficina As String = "  "
        Dim tlbNombreOficina As String = Me.GetGlobalResourceObject("Idioma", "lblOficina")


        'Agrego las columnas a la matriz
        'ID, ID_AREA, NOMBRE_AREA, ID_OFICINA, NOMBRE_OFICINA, NUMERO_MOTIVOS
        matrizIncumplimientos.Columns.Add(lblId, tipoEntero)
        matrizIncumplimientos.Columns.Add(lblArea, tipoCadena)
        matrizIncumplimientos.Columns.Add(lblNombreArea, tipoCadena)
        matrizIncumplimientos.Columns.Add(lblIdOficina, tipoCadena)
        matrizIncumplimientos.Columns.Add(tlbNombreOficina, tipoCadena)

        Dim columnaInicio As Integer = 0
        ' Reason columns follow the order of the reasons table; cells are mapped back to it later
        ' with the index column - 5.
        For Each motivoIncumplimiento As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In dsMotivoIncumplimiento.TblMotivoIncumplimiento
            matrizIncumplimientos.Columns.Add(Me.GetGlobalResourceObject("Idioma", "lblMotivo") & ": " & motivoIncumplimiento.idMotivoIncumplimiento, tipoCadena)
        Next
        ' Total is always the last column, so its cell is Cells.Count - 1.
        matrizIncumplimientos.Columns.Add(Me.GetGlobalResourceObject("Idioma", "lblTotal"), tipoCadena)

        'Adiciono las filas a la matriz
        For Each estudioOficina As DsEstudioOficina.TblEstudioOficinaRow In dsAreasOficinas.TblEstudioOficina
            Dim fila As DataRow = matrizIncumplimientos.NewRow
            fila(lblId) = estudioOficina.idEstudioOficina
            fila(lblArea) = estudioOficina.idArea
            fila(lblNombreArea) = estudioOficina.nombreArea
            ' Rows not created by the user get a blank office id and name and show only the area.
            If estudioOficina.creadaPorUsuario = True Then
                fila(lblIdOficina) = estudioOficina.idOficina
                fila(tlbNombreOficina) = estudioOficina.nombreOficina
            Else
                fila(lblIdOficina) = " "
                fila(tlbNombreOficina) = " "
            End If
            matrizIncumplimientos.Rows.Add(fila)
        Next

        gvMatriz.DataSource = matrizIncumplimientos
        gvMatriz.DataBind()

        'Ocultar columna de resultado
        gvMatriz.HeaderRow.Cells(0).Visible = False
        gvMatriz.HeaderRow.Cells(1).Visible = True
        gvMatriz.HeaderRow.Cells(2).Visible = True
        gvMatriz.HeaderRow.Cells(3).Visible = True
        gvMatriz.HeaderRow.Cells(4).Visible = True

        gvMatriz.HeaderRow.Cells(1).Font.Bold = True
        gvMatriz.HeaderRow.Cells(2).Font.Bold = True
        gvMatriz.HeaderRow.Cells(3).Font.Bold = True
        gvMatriz.HeaderRow.Cells(4).Font.Bold = True
        Dim numeroFilas As Integer = 0

        ' habilita un link button en las Areas y Oficinas para evento del orduynamiento y 
        ' ubica los motivos y genera los criterios de relacion en cada fila de oficinas o dependencias
        For Each fila As GridViewRow In gvMatriz.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                Dim LinkArea As New LinkButton
                Dim LinkOficina As New LinkButton
                Dim LinkIdArea As New LinkButton
                Dim LinkIdOficina As New LinkButton

                fila.Cells(0).Visible = False
                fila.Cells(1).Visible = True
                fila.Cells(2).Visible = True
                fila.Cells(3).Visible = True
                fila.Cells(4).Visible = True

                'agreto Link Button a la columna de Area,Oficina y Areas, oficinas
                fila.Cells(0).Visible = False
                ' Once a cell has child controls, TableCell renders them instead of its Text, so
                ' each link replaces the plain value and takes that value as its own text.
                fila.Cells(1).Controls.Add(LinkArea)
                fila.Cells(2).Controls.Add(LinkOficina)
                fila.Cells(3).Controls.Add(LinkIdArea)
                fila.Cells(4).Controls.Add(LinkIdOficina)
                LinkArea.Text = fila.Cells(1).Text
                LinkOficina.Text = fila.Cells(2).Text
                LinkIdArea.Text = fila.Cells(3).Text
                LinkIdOficina.Text = fila.Cells(4).Text


                'Asigno la url que me dirige al tablero respectivo
                LinkArea.PostBackUrl = "AnalizarIncumplimientos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&numeroFila=" & numeroFilas
                LinkOficina.PostBackUrl = "AnalizarIncumplimientos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&numeroFila=" & numeroFilas
                LinkIdArea.PostBackUrl = "AnalizarIncumplimientos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&numeroFila=" & numeroFilas
                LinkIdOficina.PostBackUrl = "AnalizarIncumplimientos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&numeroFila=" & numeroFilas

                'Identificadores para las celdas
                Dim numVecesPresece As Integer
                Dim cuentaMotivosInc As Integer
                Dim labelTotalVecesPresecenciaMotivo As Label
                Dim idMotivoLabel As Label

                ' Recorrer las columnas donde se encuentran los IDS y las asigan a las columnas
                For columnaInicio = 5 To fila.Cells.Count - 2
                    Dim celdaMotivos As TableCell = fila.Cells(columnaInicio)
                    labelTotalVecesPresecenciaMotivo = New Label
                    labelTotalVecesPresecenciaMotivo.Font.Bold = True
                    celdaMotivos.Controls.Add(labelTotalVecesPresecenciaMotivo)
                    celdaMotivos.Width = 70
                    celdaMotivos.Height = 20
                    ' obtiene los valores del ID de los motivos 
                    idMotivoLabel = New Label
                    idMotivoLabel.Text = dsMotivoIncumplimiento.TblMotivoIncumplimiento(columnaInicio - 5).idMotivoIncumplimiento
                    idMotivoLabel.Visible = False
                    celdaMotivos.Controls.Add(idMotivoLabel)
                    ' Consuta el numero de veces que existe el motivo para una oficina
                    numVecesPresece = servConsultarTableros.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(CInt(fila.Cells(0).Text), CInt(idMotivoLabel.Text))
                    labelTotalVecesPresecenciaMotivo.Text = numVecesPresece
                    cuentaMotivosInc += numVecesPresece
                Next
                'Suma el total de motivos del incumplimiento
                Dim labelTotalMotivos As Label = New Label
                Dim celdaTotal As TableCell = fila.Cells(fila.Cells.Count - 1)
                celdaTotal.Controls.Add(labelTotalMotivos)
                celdaTotal.Width = 70
                celdaTotal.Height = 20
                labelTotalMotivos.Font.Bold = True
                labelTotalMotivos.Text = cuentaMotivosInc

                columnaInicio = 5
                ' Needed because a variable declared inside a VB loop body without an initializer
                ' keeps its value from the previous iteration; without this, totals would carry
                ' over from row to row.
                cuentaMotivosInc = 0
                numVecesPresece = 0
                numeroFilas = numeroFilas + 1
            End If
        Next

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
            ' The ids are filled here because Load, which restores them, runs before click
            ' handlers.
            Response.Redirect("MenuGuiasAutoaseguramiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    ''' <summary>
    ''' Actualizar el estado del estudio si ya desarrollaron un tablero
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ManejarEstadoAnalisisIncumplimientos(ByVal idEstudio As Integer)
        Dim servEstado As ISistemaGestionRiesgosEtapaSiete
        servEstado = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim infoSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        'validar que el perfil del usuario logueado  no sea diferente auditor
        If infoSesion.IdPerfil <> 6 And actualizarEstado = True Then
            servEstado.ManejarEstadoAnalisisIncumplimientos(idEstudio)
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' "1" opens the area report and passes the monitoring id, "2" opens the summary without
        ' it, and any other value stays on the page.
        Dim tipoReporte As String = drpReportes.SelectedValue

        If tipoReporte = CStr(1) Then
            Response.Redirect("../Reportes/Etapa7/ReporteIncumplimientosPorAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreo)
        ElseIf tipoReporte = CStr(2) Then
            Response.Redirect("../Reportes/Etapa7/ReporteResumenDeIncumplimientosPorDependenciaMotivoControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
    End Sub

    ''' <summary>
    ''' Passes the ids and the selected row to the pie report in the viewer, then sets the no-data
    ''' message and the caption for the same row; it runs even when the monitoring id is still 0.
    ''' </summary>
    Private Sub GenerarReporte()
        ' se asignan valores sobre la informacion a bsucar al reporterTorta
        Dim m_oReport As ReporteTortaIncumplimientosPorAreaOrganizacional = CType(rvReporteTortaIncumplimientosPorArea.Report, ReporteTortaIncumplimientosPorAreaOrganizacional)
        m_oReport.IdEmpresa = idEmpresa
        m_oReport.IdEstudio = idEstudio
        m_oReport.IdMonitoreo = idMonitoreo
        m_oReport.Fila = numeroFila
        rvReporteTortaIncumplimientosPorArea.Focus()

        ExisteInfo(idMonitoreo, numeroFila)
        consultarNombreOficina(numeroFila)

    End Sub

    ''' <summary>
    ''' Carga el nombre del area y oficina para ser mostrado en le subreporte generado 
    ''' a travez de la orientacion de este
    ''' </summary>
    ''' <param name="numeroFila"></param>
    ''' <remarks></remarks>
    Protected Sub consultarNombreOficina(ByVal numeroFila As Integer)
        Dim servMonitoreo As ISistemaGestionRiesgosEtapaSiete
        servMonitoreo = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim dtsEstudioArea As DsEstudioOficina
        Dim dtsAreasId As DsEstudioOficina
        Dim fila As DsEstudioOficina.TblEstudioOficinaRow

        dtsAreasId = servMonitoreo.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)
        ' An index outside the list, such as a numeroFila for a row that no longer exists, clears
        ' the caption instead of failing.
        If numeroFila < 0 OrElse numeroFila >= dtsAreasId.TblEstudioOficina.Count Then
            lblDatosArea.Text = ""
            Exit Sub
        End If
        fila = dtsAreasId.TblEstudioOficina(numeroFila)

        ' The index matches the grid row because both this code and CrearMatriz use the same
        ' ConsultarAreasOficinasParaMonitoreo call for the same monitoring.
        dtsEstudioArea = servMonitoreo.ConsultarNombresAreaYOficina(fila.idEstudioOficina)

        ' User-created rows show the area and the office, separated by two line breaks; other rows
        ' show only the area, as the matrix blanks their office cells.
        If dtsEstudioArea.TblEstudioOficina(0).creadaPorUsuario Then
            lblDatosArea.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblArea")) & ": " & dtsEstudioArea.TblEstudioOficina(0).nombreArea & vbCrLf & vbCrLf &
            String.Format(Me.GetGlobalResourceObject("Idioma", "lblOficina")) & ": " & dtsEstudioArea.TblEstudioOficina(0).nombreOficina
        Else
            lblDatosArea.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblArea")) & ": " & dtsEstudioArea.TblEstudioOficina(0).nombreArea
        End If
    End Sub

    ''' <summary>
    ''' Carga el nombre del Estudio para que aparezca en la parte superior
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEstudio(ByVal IdEstudio As Integer)
        Dim servEstudio As ISistemaGestionRiesgosEtapaUno
        servEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim estudio As DsEstudio
        estudio = servEstudio.CargarEstudio(IdEstudio)

        lblNombreEstudio.Text = estudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = estudio.TblEstudio(0).nombreEmpresa

        'Si el estudio esta terminado no actualiza estados
        If estudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Verifica si existe o no informacion para el reporte de la fila indicada
    ''' </summary>
    ''' <param name="IdMonitoreo"></param>
    ''' <param name="IdFila"></param>
    ''' <remarks></remarks>
    Protected Sub ExisteInfo(ByVal IdMonitoreo As Integer, ByVal IdFila As Integer)
        Dim m_oReport As ReporteTortaIncumplimientosPorAreaOrganizacional = CType(rvReporteTortaIncumplimientosPorArea.Report, ReporteTortaIncumplimientosPorAreaOrganizacional)
        ' Uses the report class's shared ExisteInfo for this monitoring and row; a False result
        ' hides the viewer and shows the no-data text, and True does the reverse.
        Dim ExisteInfo As Boolean = CType(ReporteTortaIncumplimientosPorAreaOrganizacional.ExisteInfo(IdMonitoreo, IdFila), Boolean)

        If Not ExisteInfo Then
            lblNoInfo.Text = String.Format(Me.GetGlobalResourceObject("idioma", "lblNoInfo"))
            lblNoInfo.Visible = True
            rvReporteTortaIncumplimientosPorArea.Visible = False
        Else
            lblNoInfo.Text = ""
            lblNoInfo.Visible = False
            rvReporteTortaIncumplimientosPorArea.Visible = True
        End If
    End Sub
End Class
