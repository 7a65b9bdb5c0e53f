' Reports the threats of one risk-generating agent, either for the whole agent (opcion 1, from
' IdAgente) or for one of its segments (opcion 2, from IdSegmento), chosen by the query string. On
' the first request Page_Load reads the ids, looks up the company and agent where needed, then
' fills the threat list and builds a probability-by-impact matrix. Each matrix cell holds a
' read-only text box that lists threat ids and is coloured by criticality. The ids and the option
' are written into labels and read back from them on every request, and the back button uses them
' to choose where to redirect.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing

Partial Public Class ReporteRIAgenteGeneradorNivelDos
    Inherits BasePage

#Region "PROPIEDADES"

    ''' <summary>
    ''' These fields start at zero on each request and are refilled either from the query string on
    ''' the first load or from the id labels on postback.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAgente As Integer
    Private idSegmento As Integer
    ''' <summary>
    ''' 1 means the agent report and 2 the segment report; it stays 0 when neither IdAgente nor
    ''' IdSegmento is given.
    ''' </summary>
    Private opcion As Integer

#End Region

#Region "MÉTODOS"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Without IdEstudio, idEmpresa stays 0, and CrearSemaforo then queries the scales for
            ' company 0.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                idEmpresa = ObtenerIdEmpresa(idEstudio) 'consulto el Id de la Empresa con el estudio actual
            End If
            If Not IsNothing(Request("IdAgente")) Then
                idAgente = CInt(Request("IdAgente"))
                opcion = 1
                Me.lblRuta1.Visible = True
                Master.ParametroAyuda = "REPORTE_POR_AGENTE"

                Me.lblPerfilRIAgente.Visible = True
            End If
            ' This check runs after the agent check, so if both parameters are present the segment
            ' wins: idAgente is replaced by the segment's agent, opcion becomes 2, and both route
            ' labels end up visible.
            If Not IsNothing(Request("IdSegmento")) Then
                idSegmento = CInt(Request("IdSegmento"))
                idAgente = ObtenerIdAgente(idSegmento)
                opcion = 2
                Me.lblRuta2.Visible = True
                Master.ParametroAyuda = "REPORTE_POR_SEGMENTO"

                Me.lblPerfilRISegmento.Visible = True
            End If
            ' Both calls read the fields set above, so they must run after the query string has
            ' been parsed.
            Call LlenarDatosRI(opcion)
            'Creo el semáforo de acuerdo al IdEmpresa
            Call CrearSemaforo(opcion)
            ' The Integer values are turned into label text here, and the block below reads them
            ' back on postbacks.
            Me.lblIdEmpresa.Text = idEmpresa
            Me.lblIdEstudio.Text = idEstudio
            Me.lblIdAgente.Text = idAgente
            Me.lblIdSegmento.Text = idSegmento
            Me.lblOpcion.Text = opcion
        End If
        ' This runs on every request, including the first one, and the empty check keeps CInt from
        ' failing on a blank label.
        If Not Me.lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Not Me.lblIdEstudio.Text = "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If
        If Not Me.lblIdAgente.Text = "" Then
            idAgente = CInt(Me.lblIdAgente.Text)
        End If
        If Not Me.lblIdSegmento.Text = "" Then
            idSegmento = CInt(Me.lblIdSegmento.Text)
        End If
        If Not Me.lblOpcion.Text = "" Then
            opcion = CInt(Me.lblOpcion.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of the loaded study is used, so a study id that returns no rows makes the
    ''' indexer throw. The company id is returned by reading it back from the label it was just
    ''' written to.
    ''' </summary>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer
        Dim servEtapaUno As ISistemaGestionRiesgosEtapaUno
        servEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio
        dsEstudio = servEtapaUno.CargarEstudio(idEstudio)
        Me.lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Return CInt(Me.lblIdEmpresa.Text)
    End Function

    ''' <summary>
    ''' The agent id is taken from the first row the segment lookup returns and is also left in
    ''' lblIdAgente.
    ''' </summary>
    Private Function ObtenerIdAgente(ByVal idSegmento As Integer) As Integer
        Dim servEtapaDos As ISistemaGestionRiesgosEtapaDos
        servEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenaza As DsEstudioAmenazaAgente
        dsEstudioAmenaza = servEtapaDos.CargarIdentificadorAgente(idSegmento)
        Me.lblIdAgente.Text = dsEstudioAmenaza.TblEstudioAmenazaAgente(0).idAgente

        Return CInt(Me.lblIdAgente.Text)
    End Function

    ''' <summary>
    ''' For any opcion other than 1 or 2, the dataset stays Nothing and the grid is bound to no
    ''' data.
    ''' </summary>
    Private Sub LlenarDatosRI(ByVal opcion As Integer)

        Dim servEtapaDos As ISistemaGestionRiesgosEtapaDos
        servEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenaza As DsEstudioAmenaza
        dsEstudioAmenaza = Nothing

        If opcion = 1 Then
            dsEstudioAmenaza = servEtapaDos.ConsultarAmenazasPorAgenteGenerador(idEstudio, idAgente)
        ElseIf opcion = 2 Then
            dsEstudioAmenaza = servEtapaDos.ConsultarAmenazasPorAgenteGeneradorAndSegmento(idEstudio, idAgente, idSegmento)
        End If

        Me.gvListaAmenaza.DataSource = dsEstudioAmenaza
        Me.gvListaAmenaza.DataBind()
        Me.gvListaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Cell 6 of each data row is coloured from the hidden lblColor text. Red, yellow and orange
    ''' get black text and green gets white text, while any other value keeps the default colours.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim color As String = lblColor.Text
            Select Case color
                Case "rojo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Red
                    e.Row.Cells(6).ForeColor = Drawing.Color.Black
                Case "amarillo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(6).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(6).BackColor = Drawing.Color.Orange
                    e.Row.Cells(6).ForeColor = Drawing.Color.Black
                Case "verde"
                    e.Row.Cells(6).BackColor = Drawing.Color.Green
                    e.Row.Cells(6).ForeColor = Drawing.Color.White
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a matrix with one row per probability and one column per impact. Each cell is
    ''' coloured by the criticality for that pair and filled with the ids of the threats that fall
    ''' in it.
    ''' </summary>
    Private Sub CrearSemaforo(ByVal opcion As Integer)
        Dim servicioConfiguracionElementoSGR As Configuracion.IConfiguracionElementoSGR
        servicioConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim servEtapaDos As ISistemaGestionRiesgosEtapaDos
        servEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim columnas As Integer
        Dim lblCopiaIdImpacto As Label
        Dim lblCopiaValorImpacto As Label
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        dsEstudioAmenaza = Nothing

        'CONSULTO TODOS LOS DATOS DEL SEMÁFORO (ESCALA DE PROBABILIDAD E IMPACTO DE ACUERDO A IDEMPRESA)
        Dim dsProbabilidad As DsProbabilidad
        dsProbabilidad = servicioConfiguracionElementoSGR.ConsultarProbabilidad(idEmpresa)

        Dim dsImpacto As DsImpacto
        dsImpacto = servicioConfiguracionElementoSGR.ConsultarImpacto(idEmpresa)

        'CREO UNA TABLA DINÁMICA PARA LLENAR EL GRID CON EL CONTENIDO DEL
        'SEMÁFORO
        Dim strValor As String
        Dim dtDatosSemaforo As New DataTable
        Dim dtrFila As DataRow
        Dim typeInt As Type = System.Type.GetType("System.Int32")
        Dim typeString As Type = System.Type.GetType("System.String")
        dtDatosSemaforo.Columns.Add("idProbabilidad", typeInt)
        ' The probability value column is named from the Idioma global resource, so the same
        ' string must be used to fill and read it.
        strValor = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValor"))
        dtDatosSemaforo.Columns.Add(strValor, typeInt)

        columnas = 0
        'se crean las columnas del DataTable de acuerdo al número
        'de impactos obtenidos en la consulta anterior
        For Each impacto As DsImpacto.TblImpactoRow In dsImpacto.TblImpacto
            ' Impact values become column names in the order the impact table returns them, so
            ' grid cell k maps back to impact row k-2. Two equal impact values would give a
            ' duplicate column name, which DataTable rejects.
            dtDatosSemaforo.Columns.Add(impacto.valorImpacto, typeString)
        Next

        'se llena el dataTable con los valores de las probabilidades
        'obtenidas de la consulta anterior
        For Each probabilidad As DsProbabilidad.tblProbabilidadRow In dsProbabilidad.tblProbabilidad
            dtrFila = dtDatosSemaforo.NewRow
            dtrFila("idProbabilidad") = probabilidad.idProbabilidad
            dtrFila(strValor) = probabilidad.valorProbabilidad
            dtDatosSemaforo.Rows.Add(dtrFila)
        Next

        Me.gvSemaforo.DataSource = dtDatosSemaforo
        ' The column indexes used below assume the columns are generated in DataTable order: 0 is
        ' idProbabilidad, 1 is the value, and 2 onward are the impacts.
        Me.gvSemaforo.DataBind()

        'Ocultar Columna Id Probabilidad
        Me.gvSemaforo.HeaderRow.Cells(0).Visible = True
        Me.gvSemaforo.HeaderRow.Cells(0).Visible = False

        'utilizo el control TextBox para insertar en Código de
        'Amenaza de acuerdo a la criticidad del semáforo
        Dim txtCtlAmenaza As TextBox

        Dim cltGrid As TableCell
        For Each fila As GridViewRow In gvSemaforo.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                'Ocultar Columna Id Probabilidad
                fila.Cells(0).Visible = False
                'Establecer Fuente de Columna Valor Probabilidad
                fila.Cells(1).Font.Bold = True
                ' With three impacts a row has 5 cells, so columnas runs from 2 to 4 and picks
                ' impact rows 0 to 2.
                For columnas = 2 To fila.Cells.Count - 1
                    cltGrid = fila.Cells(columnas)
                    txtCtlAmenaza = New TextBox
                    txtCtlAmenaza.Width = 100
                    txtCtlAmenaza.Height = 80
                    txtCtlAmenaza.TextMode = TextBoxMode.MultiLine
                    cltGrid.Controls.Add(txtCtlAmenaza)
                    lblCopiaIdImpacto = New Label
                    lblCopiaIdImpacto.Text = dsImpacto.TblImpacto(columnas - 2).idImpacto
                    lblCopiaIdImpacto.Visible = False
                    cltGrid.Controls.Add(lblCopiaIdImpacto)
                    lblCopiaValorImpacto = New Label
                    lblCopiaValorImpacto.Text = dsImpacto.TblImpacto(columnas - 2).valorImpacto
                    lblCopiaValorImpacto.Visible = False
                    cltGrid.Controls.Add(lblCopiaValorImpacto)
                    ' The probability value is parsed from the text of cell 1 and the impact value
                    ' from the hidden label, and only the first criticality row decides the
                    ' colour.
                    Dim dsCriticidad As DsCriticidad = servEtapaDos.ObtenerColorSemaforoRiesgoInherente(CInt(fila.Cells(1).Text), CInt(lblCopiaValorImpacto.Text), idEmpresa)
                    Dim colorNivel As String = dsCriticidad.TblCriticidad(0).colorNivel
                    Select Case colorNivel
                        Case "rojo"
                            txtCtlAmenaza.BackColor = Drawing.Color.Red
                        Case "amarillo"
                            txtCtlAmenaza.BackColor = Drawing.Color.Yellow
                        Case "naranja"
                            txtCtlAmenaza.BackColor = Drawing.Color.Orange
                        Case "verde"
                            txtCtlAmenaza.BackColor = Drawing.Color.Green
                    End Select
                    'Amenazas por celda del semáforo - Clasificación RI 
                    If opcion = 1 Then
                        dsEstudioAmenaza = servEtapaDos.ConsultarAmenazasDeAgentePorCeldaSemaforoRI(idEstudio, idAgente, CInt(fila.Cells(1).Text), CInt(lblCopiaValorImpacto.Text))

                    ElseIf opcion = 2 Then
                        dsEstudioAmenaza = servEtapaDos.ConsultarAmenazasDeSegmentoPorCeldaSemaforoRI(idEstudio, idAgente, idSegmento, CInt(fila.Cells(1).Text), CInt(lblCopiaValorImpacto.Text))
                    End If
                    Dim auxAmenaza As String
                    auxAmenaza = ""
                    For Each amenazaGrid As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenaza.TblEstudioAmenaza
                        ' Each id is preceded by a line break, so a filled box starts with an
                        ' empty line and a cell with no threats stays blank.
                        auxAmenaza = auxAmenaza & vbCrLf & amenazaGrid.idAmenaza
                    Next

                    txtCtlAmenaza.Text = auxAmenaza
                    txtCtlAmenaza.ReadOnly = True

                    txtCtlAmenaza.Font.Size = 13
                    txtCtlAmenaza.ForeColor = Drawing.Color.Black
                Next
                columnas = 2
            End If
        Next

        ' The header texts are copied one cell to the left into the footer. Headers
        ' [idProbabilidad, Valor, I1, I2, I3] give a footer of [Valor, I1, I2, I3, blank], which
        ' lines up with the data rows once their first cell is hidden.
        For columnas = 1 To Me.gvSemaforo.HeaderRow.Cells.Count - 1
            Me.gvSemaforo.FooterRow.Cells(columnas - 1).Text = Me.gvSemaforo.HeaderRow.Cells(columnas).Text
        Next

        ' After the loop columnas equals the header cell count, so this hides the last footer
        ' cell, the one that received no text.
        Me.gvSemaforo.FooterRow.Cells(columnas - 1).Visible = False
        Me.gvSemaforo.HeaderRow.Visible = False

    End Sub

    ''' <summary>
    ''' The option comes from the label, and idEstudio was already restored by Page_Load before this
    ''' handler runs.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        opcion = CInt(Me.lblOpcion.Text)
        If opcion = 1 Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
            Response.Redirect("ReporteRIAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf opcion = 2 Then
            ' The segment report goes back with the study and the agent, while the agent report
            ' goes back with the company and the study.
            idEstudio = CInt(Me.lblIdEstudio.Text)
            idAgente = CInt(Me.lblIdAgente.Text)
            Response.Redirect("ReporteRiesgoInherenteSegmento.aspx?IdEstudio=" & idEstudio & "&IdAgente=" & idAgente)
        End If

    End Sub

#End Region

End Class
