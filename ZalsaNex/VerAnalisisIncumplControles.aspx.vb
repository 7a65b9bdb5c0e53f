' Shows, for one audit plan, a matrix with one row per audited area or office and one column per
' non-compliance motive, holding an occurrence count in each cell and a total per row, plus a
' pie-chart report for a selected row. On first load, Page_Load takes the company, plan and option
' from the query string and keeps them in hidden labels so later postbacks can restore them. On
' every request it then rebuilds the matrix, using CrearMatriz when the option is 1 and
' CrearMatrizCumplNormas for any other value. Clicking a row's area or office link reloads the
' page with that row's index as numeroFila, which GenerarReporte hands to the chart. The buttons
' redirect to other pages using the restored identifiers.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

Public Class VerAnalisisIncumplControles
    Inherits BasePage

#Region "Variables"
    ''' <summary>
    ''' These fields live only for the current request and start at 0; Page_Load refills them from
    ''' the query string or from the hidden labels before the matrix, the report or the button
    ''' handlers use them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idPlanAuditoria As Integer
    ''' <summary>
    ''' Index of the matrix row whose data the chart shows; stays 0 unless the current request
    ''' carries numeroFila.
    ''' </summary>
    Dim numeroFila As Integer
    Dim opcion As Integer

#End Region

#Region "Métodos de la Página"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Query-string values are read only on the first request. Each one is copied into a label
        ' whose text survives postbacks, and the code below reads those labels back on every
        ' request.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("Opcion")) Then
                opcion = CInt(Request("Opcion"))
                lblOpcion.Text = CStr(opcion)
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))

                ' Fills lblIdEstudio, which is left empty when the plan has no study, and the name
                ' labels. Its return value is not used; the study id is read back from the label
                ' instead.
                ConsultarDatosEstudioAuditado(idPlanAuditoria)

                If lblIdEstudio.Text <> "" Then
                    idEstudio = CInt(lblIdEstudio.Text)
                End If
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        ' The matrix is rebuilt on every request, postbacks included, because its LinkButtons and
        ' labels are added in code and exist only for the request that created them. If no option
        ' was ever given, lblOpcion stays empty and no matrix is built.
        If lblOpcion.Text <> "" Then
            opcion = CInt(lblOpcion.Text)
            If opcion = 1 Then
                CrearMatriz()
                lblEstudio.Visible = True
            Else
                CrearMatrizCumplNormas()
                lblEstudio.Visible = False
                lblNombreEstudio.Visible = False
            End If
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        ' Not kept in a label, so each request must carry it again, as the row links' URLs do.
        If Not IsNothing(Request("numeroFila")) Then
            numeroFila = CInt(Request("numeroFila"))
        End If

        lblNumeroFila.Text = CStr(numeroFila)
        ' Runs last so the report receives the values restored above.
        GenerarReporte()
    End Sub

    ''' <summary>
    ''' Returns the first study found for the plan, or 0 when there is none. The parameter is
    ''' untyped and hides the field of the same name.
    ''' </summary>
    Private Function ConsultarDatosEstudioAuditado(ByVal idPlanAuditoria) As Integer
        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim dsEst As DsEstudioAuditoria
        dsEst = servicio.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)

        If dsEst.TblEstudioAuditoria.Count > 0 Then
            ' Only the first returned study is used, even when several come back.
            lblIdEstudio.Text = CStr(dsEst.TblEstudioAuditoria(0).idEstudio)

            CargarNombreEstudio(CInt(lblIdEstudio.Text))
        Else
            lblIdEstudio.Text = ""
            ' Falls back to the company name looked up through the idEmpresa field. Page_Load sets
            ' that field before this call when IdEmpresa is in the query string.
            CargarNombreEmpresa(idEmpresa)
        End If

        If lblIdEstudio.Text <> "" Then
            Return CInt(lblIdEstudio.Text)
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Expects the service to return at least one row, since row 0 is read directly. Fills both the
    ''' study name and the company name.
    ''' </summary>
    Private Sub CargarNombreEstudio(ByVal IdEstudio As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio
        ds = servicio.CargarEstudio(IdEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Like CargarNombreEstudio, reads row 0 directly, so at least one company row is expected.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa
        dsEmp = servicio.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = dsEmp.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Builds a DataTable with five fixed columns (hidden row key, area id, area name, office id,
    ''' office name), one column per motive and a final total column. It binds the table to
    ''' gvMatriz, then replaces the fixed cells with links and fills each motive cell with a count
    ''' queried per row and motive.
    ''' </summary>
    Private Sub CrearMatriz()

        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        'Se consultan los motivos de incumplimiento en el sistema de gestión de riesgos
        Dim dsMotivos As DsMotivoIncumplimientoSgr
        dsMotivos = servicio.ConsultarMotivosParaAuditoria(idPlanAuditoria, opcion)
        gvListaMotivos.DataSource = dsMotivos
        gvListaMotivos.DataBind()

        'Se consultan las oficinas auditadas
        Dim dsOficinasAuditadas As DsEstudioOficina
        dsOficinasAuditadas = servicio.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)

        'Se crea la Matriz
        Dim Id, Id0 As String

        Dim dt As DataTable = New DataTable
        Dim dr As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow

        'Se indica el tipo Int32
        Dim EstadoTipoDato As System.Type = System.Type.GetType("System.Int32")


        'Se indica el tipo String
        Dim StringTipoDato As System.Type = System.Type.GetType("System.String")


        Dim dca, dcio, dco As String

        Id0 = " "
        Id = CStr(Me.GetGlobalResourceObject("Idioma", "lblId"))
        dca = CStr(Me.GetGlobalResourceObject("Idioma", "lblArea"))
        ' Two spaces, unlike Id0's single space. Both headers show as blank, but DataTable column
        ' names must be unique, so adding a second " " column would throw.
        dcio = "  "
        dco = CStr(Me.GetGlobalResourceObject("Idioma", "lblOficina"))


        Dim Suma, Vcola As Integer

        'Se agregan las columnas identificadoras
        dt.Columns.Add(Id0, EstadoTipoDato)
        dt.Columns.Add(Id, StringTipoDato)
        dt.Columns.Add(dca, StringTipoDato)
        dt.Columns.Add(dcio, StringTipoDato)
        dt.Columns.Add(dco, StringTipoDato)

        Dim dcl As String

        Dim contador As Integer
        contador = 0

        'Se crea cada columna que corresponde a los motivos
        For Each dr In dsMotivos.TblMotivoIncumplimientoSgr
            ' The name is the localized motive label plus the motive id, e.g. "<label>: 7" for
            ' motive 7, which keeps the names unique. The columns follow dsMotivos row order,
            ' which the cell loop below relies on.
            dcl = Me.GetGlobalResourceObject("Idioma", "lblMotivo") & ": " & dr.idMotivoIncumplimientoSgr
            dt.Columns.Add(dcl, StringTipoDato)

        Next
        'Se crea la columna de totales
        dt.Columns.Add(CStr(Me.GetGlobalResourceObject("Idioma", "lblTotal")), StringTipoDato)

        'Se agregan los valores en las filas
        'Por cada fila:
        Dim fila As DataRow


        ' One row per audited office. The hidden Int32 column holds idEstudioOficinaAuditoria, the
        ' key later passed to the count query.
        For Each druf As Com.Alvozo.LogicaNegocio.DsEstudioOficina.TblEstudioOficinaRow In dsOficinasAuditadas.TblEstudioOficina
            fila = dt.NewRow
            fila(Id0) = druf.idEstudioOficinaAuditoria
            fila(Id) = druf.idArea
            fila(dca) = druf.nombreArea
            ' The office id and name are filled only for rows with creadaPorUsuario True; other
            ' rows get a single space.
            If druf.creadaPorUsuario = True Then
                fila(dcio) = druf.idOficina
                fila(dco) = druf.nombreOficina
            Else
                fila(dcio) = " "
                fila(dco) = " "
            End If
            dt.Rows.Add(fila)

        Next

        'Se enlazan los datos al control GridView
        gvMatriz.DataSource = dt
        gvMatriz.DataBind()

        ' Guarded because HeaderRow can be Nothing, e.g. when no rows were bound.
        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
            gvMatriz.HeaderRow.Cells(3).Visible = True
            gvMatriz.HeaderRow.Cells(4).Visible = True

            'Se ponen en negrilla los encabezados
            gvMatriz.HeaderRow.Cells(1).Font.Bold = True
            gvMatriz.HeaderRow.Cells(2).Font.Bold = True
            gvMatriz.HeaderRow.Cells(3).Font.Bold = True
            gvMatriz.HeaderRow.Cells(4).Font.Bold = True
        End If

        Dim c As TableCell
        Dim labelCalificacionx As Label
        Dim label9 As Label
        Dim labelHiddenId As Label
        Dim motivoIncumplimiento As Integer

        Dim f As Integer
        f = 0

        For Each gvr As GridViewRow In gvMatriz.Rows

            If gvr.RowType = DataControlRowType.DataRow Then

                Dim link0, link1, link2, link3 As LinkButton

                link1 = New LinkButton
                link3 = New LinkButton
                link2 = New LinkButton
                link0 = New LinkButton


                ' Cell 0 is hidden from the page but keeps its Text on the server, where the count
                ' query below reads it.
                gvr.Cells(0).Visible = False
                gvr.Cells(1).Visible = True
                gvr.Cells(2).Visible = True
                gvr.Cells(3).Visible = True
                gvr.Cells(4).Visible = True

                gvr.Cells(0).Visible = False
                ' A TableCell that holds child controls renders them instead of its Text, so each
                ' link copies the cell's text just below.
                gvr.Cells(1).Controls.Add(link1)
                gvr.Cells(2).Controls.Add(link3)
                gvr.Cells(3).Controls.Add(link2)
                gvr.Cells(4).Controls.Add(link0)

                link1.Text = gvr.Cells(1).Text
                link3.Text = gvr.Cells(2).Text
                link2.Text = gvr.Cells(3).Text
                link0.Text = gvr.Cells(4).Text

                ' All four links reload this page with the same company, plan and option plus f,
                ' this row's position among data rows. For example, the third row sends
                ' numeroFila=2.
                link1.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link3.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link2.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link0.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)


                Dim i As Integer

                'Se modifican las columnas de motivos
                For i = 5 To (gvr.Cells.Count - 2)

                    c = gvr.Cells(i)
                    label9 = New Label
                    label9.Font.Bold = True
                    c.Controls.Add(label9)

                    'Se ajusta tamaño gridview
                    c.Width = 70
                    c.Height = 20

                    labelHiddenId = New Label
                    labelHiddenId.Text = CStr(dsMotivos.TblMotivoIncumplimientoSgr(i - 5).idMotivoIncumplimientoSgr)
                    labelHiddenId.Visible = False
                    c.Controls.Add(labelHiddenId)

                    ' One service call per cell, keyed by the row's hidden id and the motive id.
                    ' For example, 20 rows and 3 motives make 60 calls on each page load.
                    motivoIncumplimiento = servicio.ConsultarNumeroVecesDeMotivoIncControlEnOficina(CInt(gvr.Cells(0).Text), CInt(labelHiddenId.Text))

                    label9.Text = CStr(motivoIncumplimiento)
                    Suma = Suma + motivoIncumplimiento

                Next

                labelCalificacionx = New Label
                ' The total goes in the last cell, the one after the final motive column.
                c = gvr.Cells((gvr.Cells.Count - 1))

                c.Controls.Add(labelCalificacionx)

                'Se ajusta tamaño gridview
                c.Width = 70
                c.Height = 20

                labelCalificacionx.Font.Bold = True

                labelCalificacionx.Text = CStr(Suma)

                i = 5
                ' Suma is reset per row, otherwise each total would also include the previous
                ' rows' counts. It starts at 0 as an Integer local.
                Suma = 0
                Vcola = 0
                ' Counts only data rows, so f matches the row's index in gvMatriz.Rows.
                f = f + 1

            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds the same matrix layout and links as CrearMatriz. The rows come from the plan's
    ''' audited offices in TblOficinaAuditoria, and each count comes from
    ''' ConsultarNumeroVecesDeMotivoIncNormaEnOficina.
    ''' </summary>
    Private Sub CrearMatrizCumplNormas()
        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        'Se consultan los motivos de incumplimiento en el sistema de gestión de riesgos
        Dim dsMotivos As DsMotivoIncumplimientoSgr
        dsMotivos = servicio.ConsultarMotivosParaAuditoria(idPlanAuditoria, opcion)
        gvListaMotivos.DataSource = dsMotivos
        gvListaMotivos.DataBind()

        'Se consultan las oficinas auditadas
        Dim dsOficinasAuditadas As DsOficinaAuditoria
        ' The second argument is always 1 here.
        dsOficinasAuditadas = servicio.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)


        'Se crea la Matriz
        Dim Id, Id0 As String

        Dim dt As DataTable = New DataTable
        Dim dr As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow

        'Se indica el tipo Int32
        Dim EstadoTipoDato As System.Type = System.Type.GetType("System.Int32")


        'Se indica el tipo String
        Dim StringTipoDato As System.Type = System.Type.GetType("System.String")

        Dim dca, dcio, dco As String

        Id0 = " "
        Id = CStr(Me.GetGlobalResourceObject("Idioma", "lblId"))
        dca = CStr(Me.GetGlobalResourceObject("Idioma", "lblArea"))
        dcio = "  "
        dco = CStr(Me.GetGlobalResourceObject("Idioma", "lblOficina"))

        Dim Suma, Vcola As Integer

        'Se agregan las columnas identificadoras
        dt.Columns.Add(Id0, EstadoTipoDato)
        dt.Columns.Add(Id, StringTipoDato)
        dt.Columns.Add(dca, StringTipoDato)
        dt.Columns.Add(dcio, StringTipoDato)
        dt.Columns.Add(dco, StringTipoDato)

        Dim dcl As String

        Dim contador As Integer
        contador = 0

        'Se crea cada columna que corresponde a los motivos
        For Each dr In dsMotivos.TblMotivoIncumplimientoSgr
            dcl = Me.GetGlobalResourceObject("Idioma", "lblMotivo") & ": " & dr.idMotivoIncumplimientoSgr
            dt.Columns.Add(dcl, StringTipoDato)

        Next
        'Se crea la columna de totales
        dt.Columns.Add(CStr(Me.GetGlobalResourceObject("Idioma", "lblTotal")), StringTipoDato)

        'Se agregan los valores en las filas
        'Por cada fila:
        Dim fila As DataRow

        For Each druf As Com.Alvozo.LogicaNegocio.DsOficinaAuditoria.TblOficinaAuditoriaRow In dsOficinasAuditadas.TblOficinaAuditoria
            fila = dt.NewRow
            ' The hidden key here is idOficinaAuditoria, which the count query below receives in
            ' place of the study-office id used by CrearMatriz.
            fila(Id0) = druf.idOficinaAuditoria
            fila(Id) = druf.idArea
            fila(dca) = druf.nombreArea
            If druf.creadaPorUsuario = True Then
                fila(dcio) = druf.idOficina
                fila(dco) = druf.nombreOficina
            Else
                fila(dcio) = " "
                fila(dco) = " "
            End If
            dt.Rows.Add(fila)

        Next

        'Se enlazan los datos al control GridView
        gvMatriz.DataSource = dt
        gvMatriz.DataBind()

        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
            gvMatriz.HeaderRow.Cells(3).Visible = True
            gvMatriz.HeaderRow.Cells(4).Visible = True

            'Se ponen en negrilla los encabezados
            gvMatriz.HeaderRow.Cells(1).Font.Bold = True
            gvMatriz.HeaderRow.Cells(2).Font.Bold = True
            gvMatriz.HeaderRow.Cells(3).Font.Bold = True
            gvMatriz.HeaderRow.Cells(4).Font.Bold = True
        End If

        Dim c As TableCell
        Dim labelCalificacionx As Label
        Dim label9 As Label
        Dim labelHiddenId As Label
        Dim motivoIncumplimiento As Integer

        Dim f As Integer
        f = 0

        For Each gvr As GridViewRow In gvMatriz.Rows

            If gvr.RowType = DataControlRowType.DataRow Then

                Dim link0, link1, link2, link3 As LinkButton

                link1 = New LinkButton
                link3 = New LinkButton
                link2 = New LinkButton
                link0 = New LinkButton


                gvr.Cells(0).Visible = False
                gvr.Cells(1).Visible = True
                gvr.Cells(2).Visible = True
                gvr.Cells(3).Visible = True
                gvr.Cells(4).Visible = True

                gvr.Cells(0).Visible = False
                gvr.Cells(1).Controls.Add(link1)
                gvr.Cells(2).Controls.Add(link3)
                gvr.Cells(3).Controls.Add(link2)
                gvr.Cells(4).Controls.Add(link0)

                link1.Text = gvr.Cells(1).Text
                link3.Text = gvr.Cells(2).Text
                link2.Text = gvr.Cells(3).Text
                link0.Text = gvr.Cells(4).Text

                link1.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link3.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link2.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)
                link0.PostBackUrl = "VerAnalisisIncumplControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&numeroFila=" + CStr(f) + "&Opcion=" + CStr(opcion)


                Dim i As Integer

                'Se modifican las columnas de motivos
                For i = 5 To (gvr.Cells.Count - 2)

                    c = gvr.Cells(i)
                    label9 = New Label
                    label9.Font.Bold = True
                    c.Controls.Add(label9)

                    'Se ajusta tamaño gridview
                    c.Width = 70
                    c.Height = 20

                    labelHiddenId = New Label
                    ' As in CrearMatriz, cell i maps to motive i-5 because the columns were added
                    ' in dsMotivos order.
                    labelHiddenId.Text = CStr(dsMotivos.TblMotivoIncumplimientoSgr(i - 5).idMotivoIncumplimientoSgr)
                    labelHiddenId.Visible = False
                    c.Controls.Add(labelHiddenId)

                    motivoIncumplimiento = servicio.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(CInt(gvr.Cells(0).Text), CInt(labelHiddenId.Text))

                    label9.Text = CStr(motivoIncumplimiento)
                    Suma = Suma + motivoIncumplimiento

                Next

                labelCalificacionx = New Label
                c = gvr.Cells((gvr.Cells.Count - 1))

                c.Controls.Add(labelCalificacionx)

                'Se ajusta tamaño gridview
                c.Width = 70
                c.Height = 20

                labelCalificacionx.Font.Bold = True

                labelCalificacionx.Text = CStr(Suma)

                i = 5
                ' Reset so each row's total counts only its own cells.
                Suma = 0
                Vcola = 0
                f = f + 1

            End If

        Next

    End Sub

    ''' <summary>
    ''' Passes company, plan, selected row and option to the pie-chart report object held by the
    ''' viewer. It relies on gvMatriz having been bound earlier in the same request.
    ''' </summary>
    Private Sub GenerarReporte()
        Dim v As Com.Alvozo.Reportes.ReporteGraficaTortaAnalisisIncumplSGR = CType(rvReporteGraficaTortaAnalisisIncumplSGR.Report, Com.Alvozo.Reportes.ReporteGraficaTortaAnalisisIncumplSGR)
        v.IdEmpresa = idEmpresa
        v.IdPlanAuditoria = idPlanAuditoria
        v.Fila = numeroFila
        v.Opcion = opcion
        ' The chart is shown only when the matrix has at least one row. If no option was given, no
        ' matrix is built and the viewer stays hidden.
        rvReporteGraficaTortaAnalisisIncumplSGR.Visible = gvMatriz.Rows.Count > 0

        rvReporteGraficaTortaAnalisisIncumplSGR.Focus()

    End Sub

    ''' <summary>
    ''' Click handlers run after Page_Load, so the fields used here have already been restored from
    ''' the labels. Selecting any value other than "1" or "2" does nothing.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim ReporteEscogido As String

        ReporteEscogido = drpReportes.SelectedValue

        If ReporteEscogido = CStr(1) Then
            Response.Redirect("../Reportes/AuditoriaSGR/ReporteMotivosIncumplControlesPorArea.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&Opcion=" + CStr(opcion))

        ElseIf ReporteEscogido = CStr(2) Then
            ' This report is keyed by study rather than plan and always gets Opcion=1, whatever
            ' the current option. When the plan has no study, idEstudio stays 0.
            Response.Redirect("../Reportes/Etapa7/ReporteResumenDeIncumplimientosPorDependenciaMotivoControles.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio) + "&Opcion=" + CStr(1))

        End If
    End Sub

    'Se redirecciona al menú principal de verificación
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Only the company and the plan are passed back; the option and the selected row are
        ' dropped.
        Response.Redirect("MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
    End Sub

#End Region

End Class
