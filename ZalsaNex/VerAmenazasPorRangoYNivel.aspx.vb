' Shows, for one risk study, a matrix of loss ranges against risk levels, with the number of
' threats in each cell and a total per range. On the first request the company and study ids come
' from the query string. Those ids drive the current-monitoring lookup, the matrix, the chart
' report and the study and company name labels. The ids are copied into labels so that later
' requests can restore them into the fields, because a new page instance starts with them at zero.
' The two buttons redirect to other pages and carry both ids in the query string.
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing

Public Class VerAmenazasPorRangoYNivel
    Inherits BasePage

#Region "Variables"

    '''<summary>
    ''' Identificador de la empresa.
    ''' </summary>
    Private idEmpresa As Integer

    '''<summary>
    ''' Identificador del estudio seleccionado.
    ''' </summary>
    Private idEstudio As Integer

    '''<summary>
    ''' Identificador del monitoreo actual.
    ''' </summary>
    Private idMonitoreo As Integer

#End Region

#Region "Eventos de la Página"

    ''' <summary>
    ''' Load runs before the button click handlers, so the ids those handlers put into their
    ''' redirect URLs are restored here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        Me.InicializarVariables()
    End Sub

#End Region

#Region "Métodos Generales"

    ''' <summary>
    ''' Inicializa las variables de la página.
    ''' </summary>
    Private Sub InicializarVariables()
        ' Only the first request reads the query string. A missing IdEmpresa leaves the id at 0,
        ' and a non-numeric value makes CInt throw. IdEmpresa is parsed before the IdEstudio block
        ' because CrearMatriz and GenerarReporte use it.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                Me.ConsultarMonitoreoActual(idEstudio)
                Me.CrearMatriz()
                Me.GenerarReporte()
                Me.CargarNombreEstudio(idEstudio)
            End If
            ' Label text survives postbacks through view state, so these labels carry the three
            ' ids to later requests.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
            lblIdMonitoreo.Text = CStr(idMonitoreo)
        End If
        ' Runs on every request. On the first request it reads back the values just written. On a
        ' postback it is the only place the fields get their values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = CInt(lblIdMonitoreo.Text)
        End If

    End Sub

    ''' <summary>
    ''' Consulta el monitoreo actual segun el estudio.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio seleccionado</param>
    Private Sub ConsultarMonitoreoActual(ByVal idEstudio As Integer)
        Dim dsMonitoreoActual As DsMonitoreo
        Dim sgrServicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        dsMonitoreoActual = sgrServicio.CargarMonitoreoActual(idEstudio)
        ' Only the first monitoring row returned is used. An empty result makes the index throw.
        Me.idMonitoreo = dsMonitoreoActual.TblMonitoreo(0).idMonitoreo
        lblIdMonitoreo.Text = CStr(idMonitoreo)
    End Sub

    ''' <summary>
    ''' Crea la matriz de amenazas por rango y nivel según el idEstudio.
    ''' </summary>
    Private Sub CrearMatriz()
        Dim sgrServicioConfig As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim sgrServicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)

        Dim daoC As DaoCriticidad
        Dim daoAmenazas As DaoEstudioAmenaza
        Dim cantidadAmenazasPorRangoYNivel As Integer
        Dim totalAmenazasPorRango As Integer
        Dim columnaNombre As String
        Dim numColumnas As Integer

        Dim lblIdNivel As System.Web.UI.WebControls.Label
        Dim lblCantidadAmenazasPorRangoYNivel As System.Web.UI.WebControls.Label
        Dim lblTotalAmenazasPorRango As System.Web.UI.WebControls.Label
        Dim dsRiesgos As DsRiesgoInherente


        Dim dsRangos As DsRangoPerdida

        ' Each loss range becomes one matrix row.
        dsRangos = DirectCast(sgrServicioConfig.ConsultarRangos(idEmpresa, 1), DsRangoPerdida)

        daoC = New DaoCriticidad
        ' The order of these level rows sets the column order. The per-cell loop later indexes
        ' this table with the column number minus 2, so both orders must match.
        Dim dsNiveles As DsCriticidad = daoC.ConsultarNivelesRiesgoOrdenColor()

        ' Crea la grilla en un DataTable
        Dim tblTablaMatriz As New DataTable
        Dim intType As Type = System.Type.GetType("System.Int32")
        Dim sType As Type = System.Type.GetType("System.String")
        ' Column 0 is named with a single space and holds the range id. It is hidden after
        ' binding, but its text is still read for the count query. Column 1 holds the range text,
        ' columns 2 onward hold one level each, and the last column holds the total.
        columnaNombre = " "
        Dim columnaRango As String = CStr(Me.GetGlobalResourceObject("Idioma", "lblRango"))
        tblTablaMatriz.Columns.Add(columnaNombre, intType)
        tblTablaMatriz.Columns.Add(columnaRango, sType)

        ' Crea encabezados de columnas texto segun el orden de color de los niveles de riesgo
        Dim dsRiesgoInherenteServ As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        dsRiesgos = dsRiesgoInherenteServ.ConsultarRiesgoInherente(idEmpresa)

        ' Each level's color selects a fixed row of the inherent-risk table for the header: red
        ' takes row 0, orange row 1, yellow row 2 and green row 3. That needs at least four rows.
        ' Two levels with the same color would add the same column name twice, which DataTable
        ' rejects with an exception.
        For Each drNivel As DsCriticidad.TblCriticidadRow In dsNiveles.TblCriticidad
            Select Case drNivel.colorNivel
                Case "verde"
                    tblTablaMatriz.Columns.Add(CStr(dsRiesgos.TblRiesgoInherente.Rows(3)("descripcion")), sType)
                Case "amarillo"
                    tblTablaMatriz.Columns.Add(CStr(dsRiesgos.TblRiesgoInherente.Rows(2)("descripcion")), sType)
                Case "naranja"
                    tblTablaMatriz.Columns.Add(CStr(dsRiesgos.TblRiesgoInherente.Rows(1)("descripcion")), sType)
                Case "rojo"
                    tblTablaMatriz.Columns.Add(CStr(dsRiesgos.TblRiesgoInherente.Rows(0)("descripcion")), sType)
            End Select
        Next

        ' Agrega al final de las columnas del DataTable una columna para el total de amenazas por rango
        tblTablaMatriz.Columns.Add(CStr(Me.GetGlobalResourceObject("Idioma", "lblTotalAmenazas")), sType)


        ' Crea las filas del DataTable con los identificadores y valores de los rangos de perdida
        Dim drFilaMatriz As DataRow
        ' Level and total cells are left empty here. They are filled with labels after binding,
        ' not through the DataTable.
        For Each drRango As DsRangoPerdida.TblRangoPerdidaRow In dsRangos.TblRangoPerdida
            drFilaMatriz = tblTablaMatriz.NewRow()
            drFilaMatriz(columnaNombre) = drRango.idRango
            drFilaMatriz(columnaRango) = drRango.valorInicial_valorFinal
            tblTablaMatriz.Rows.Add(drFilaMatriz)
        Next
        gvMatriz.DataSource = tblTablaMatriz
        gvMatriz.DataBind()
        ' HeaderRow can be Nothing when nothing was bound, so the header styling is skipped in
        ' that case.
        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(1).Font.Bold = True
        End If

        numColumnas = 0
        daoAmenazas = New DaoEstudioAmenaza

        ' Por cada fila del grid busca la cantidad de amenazas en cada rango
        ' y nivel y fija el valor en la celda correspondiente
        For Each filaMatriz As GridViewRow In gvMatriz.Rows
            If filaMatriz.RowType = DataControlRowType.DataRow Then
                filaMatriz.Cells(0).Visible = False
                filaMatriz.Cells(1).Visible = True
                ' Consulta la cantidad de amenazas por rango y nivel
                For numColumnas = 2 To filaMatriz.Cells.Count - 2
                    Dim oCelda As TableCell = filaMatriz.Cells(numColumnas)
                    ' Crea un label con la cantidad amenazas que encontro
                    lblCantidadAmenazasPorRangoYNivel = New System.Web.UI.WebControls.Label
                    lblCantidadAmenazasPorRangoYNivel.Font.Bold = True
                    oCelda.Controls.Add(lblCantidadAmenazasPorRangoYNivel)
                    oCelda.Width = 70
                    oCelda.Height = 20
                    lblCantidadAmenazasPorRangoYNivel.Width = 70
                    lblCantidadAmenazasPorRangoYNivel.Height = 20
                    ' Cell n shows the level at row n - 2. For example, cell 2 uses the first
                    ' level row, matching the header built from that same row.
                    Select Case dsNiveles.TblCriticidad(numColumnas - 2).colorNivel
                        Case "verde"
                            lblCantidadAmenazasPorRangoYNivel.BackColor = Color.Green
                            lblCantidadAmenazasPorRangoYNivel.ForeColor = Color.White
                        Case "amarillo"
                            lblCantidadAmenazasPorRangoYNivel.BackColor = Color.Yellow
                        Case "naranja"
                            lblCantidadAmenazasPorRangoYNivel.BackColor = Color.Orange
                            lblCantidadAmenazasPorRangoYNivel.ForeColor = Color.Black
                        Case "rojo"
                            lblCantidadAmenazasPorRangoYNivel.BackColor = Color.Red
                            lblCantidadAmenazasPorRangoYNivel.ForeColor = Color.White
                    End Select

                    'Crea un label oculto para almacenar el idNivel y lo consulta
                    lblIdNivel = New System.Web.UI.WebControls.Label
                    lblIdNivel.Text = CStr(dsNiveles.TblCriticidad(numColumnas - 2).idNivel)
                    lblIdNivel.Visible = False
                    oCelda.Controls.Add(lblIdNivel)
                    ' The count is the number of rows returned for this study, range id (taken
                    ' from hidden cell 0) and level id. For example, 3 matching threats put "3" in
                    ' the cell.
                    cantidadAmenazasPorRangoYNivel = daoAmenazas.CantidadAmenazasPorRangoYNivel(idEstudio, CInt(filaMatriz.Cells(0).Text), CInt(lblIdNivel.Text)).TblEstudioAmenaza.Count
                    lblCantidadAmenazasPorRangoYNivel.Text = CStr(cantidadAmenazasPorRangoYNivel)
                    ' Adds up the level counts of the current row for its total cell.
                    totalAmenazasPorRango += cantidadAmenazasPorRangoYNivel
                Next

                ' Crea un label para agregar valor a la celda de la columna TOTAL AMENAZAS
                lblTotalAmenazasPorRango = New System.Web.UI.WebControls.Label
                ' The total goes in the last cell. With 4 levels and per-level counts 1, 0, 2 and
                ' 3, the label shows 6.
                Dim celdaAmenazas As TableCell = filaMatriz.Cells(filaMatriz.Cells.Count - 1)
                celdaAmenazas.Controls.Add(lblTotalAmenazasPorRango)
                celdaAmenazas.Width = 70
                celdaAmenazas.Height = 20
                lblTotalAmenazasPorRango.Font.Bold = True
                lblTotalAmenazasPorRango.Text = CStr(totalAmenazasPorRango)
                lblTotalAmenazasPorRango.Width = 70
                lblTotalAmenazasPorRango.Height = 20

                'reinicio los contadores
                numColumnas = 2
                ' The total is declared once for the whole method, so it must go back to zero
                ' before the next range row, or that row's total would include earlier rows.
                totalAmenazasPorRango = 0
                cantidadAmenazasPorRangoYNivel = 0
            End If
        Next
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Goes back to the category profile page, passing the ids restored in Page_Load.
        Response.Redirect("PerfilRiesgoPorCategoriaEtapa7.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Opens the full report page for threats by loss range, passing the same two ids.
        Response.Redirect("../Reportes/Etapa7/ReporteAmenazasPorRangoPerdida.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
    End Sub


    ''' <summary>
    ''' Fills the study and company name labels from the first row of the loaded study. At least one
    ''' row is needed, or the index throws.
    ''' </summary>
    Private Sub CargarNombreEstudio(ByVal idEstudioSeleccionado As Integer)
        Dim sgrServicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudioActual As DsEstudio


        dsEstudioActual = sgrServicio.CargarEstudio(idEstudioSeleccionado)

        lblNombreEstudio.Text = dsEstudioActual.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudioActual.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Passes the ids to the chart report hosted in the report viewer. The cast needs the viewer's
    ''' report to be of this report type, or it throws. This must run after the ids are parsed in
    ''' InicializarVariables.
    ''' </summary>
    Private Sub GenerarReporte()
        Dim reporteGraficaAmenazaPorRangos As ReporteGraficaAmenazasPorRangoPerdida = CType(rvReporteGraficaAmenazasNiveles.Report, ReporteGraficaAmenazasPorRangoPerdida)
        reporteGraficaAmenazaPorRangos.IdEmpresa = idEmpresa
        reporteGraficaAmenazaPorRangos.IdEstudio = idEstudio
    End Sub

#End Region


End Class
