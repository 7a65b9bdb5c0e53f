Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Shows the inherent-risk report for one category, area or scenario of a study: a grid listing its
''' threats and a probability × impact matrix with colored cells listing threat ids. The first
''' request reads the query string, later requests restore the ids from labels, and the buttons
''' navigate away with those ids.
''' </summary>
Public Class ReportesRiesgoInherente
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Label
    Protected WithEvents lblIdEstudio As Label
    Protected WithEvents lblIdEstudioCategoria As Label
    Protected WithEvents lblIdEstudioArea As Label
    Protected WithEvents lblIdEstudioEscenario As Label
    ''' <summary>
    ''' lblIdEmpresa, the lblIdEstudio* labels and lblVistaReporte hold the page's identifiers
    ''' between requests, because the private fields below start at zero on every postback.
    ''' </summary>
    Protected WithEvents lblVistaReporte As Label
    Protected WithEvents lblRuta1 As Label
    Protected WithEvents lblRuta2 As Label
    Protected WithEvents lblRuta3 As Label
    Protected WithEvents lblEmpresa As Label
    Protected WithEvents lblNombreEmpresa As Label
    Protected WithEvents lblEstudio As Label
    Protected WithEvents lblNombreEstudio As Label
    Protected WithEvents lblPaso As Label
    Protected WithEvents lblReporteRICategoria As Label
    Protected WithEvents lblReporteRIAreas As Label
    Protected WithEvents lblReporteRIEscenarios As Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblElemento As Label
    Protected WithEvents gvListaAmenaza As GridView
    Protected WithEvents lblProbabilidad As Label
    Protected WithEvents gvSemaforo As GridView
    Protected WithEvents lblImpacto As Label
    Protected WithEvents btnReporte As Button
    Protected WithEvents btnVolver As Button

#Region "Variables"
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEstudioCategoria As Integer
    Dim idEstudioArea As Integer
    Dim idEstudioEscenario As Integer
    ''' <summary>
    ''' 1 for category, 2 for area, 3 for scenario; stays 0 when none of the three query parameters
    ''' is given, which later code treats like 3.
    ''' </summary>
    Dim vistaReporte As Integer
    ''' <summary>
    ''' Set by ObtenerIdEmpresa when the study is not finished, then narrowed by LlenarDatosRI
    ''' before it is passed to the threat queries.
    ''' </summary>
    Dim actualizarEstado As Boolean
#End Region

#Region "Pagina"
    ''' <summary>
    ''' Loads the data and builds both grids only on the first request, then on every request copies
    ''' the stored label values back into the fields so the button handlers see the same ids.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Must run before LlenarDatosRI and CrearSemaforo: it sets actualizarEstado, which
                ' the threat queries read, and idEmpresa, which scopes the probability, impact and
                ' color lookups.
                idEmpresa = ObtenerIdEmpresa(idEstudio)
            End If
            ' The three checks run in order, so when several ids are present the last one found
            ' sets the view: with both IdEstudioCategoria and IdEstudioEscenario, vistaReporte
            ' ends as 3.
            If Not IsNothing(Request("IdEstudioCategoria")) Then
                idEstudioCategoria = Request("IdEstudioCategoria")
                vistaReporte = 1
                lblRuta1.Visible = True
            End If
            If Not IsNothing(Request("IdEstudioArea")) Then
                idEstudioArea = Request("IdEstudioArea")
                vistaReporte = 2
                lblRuta2.Visible = True
            End If
            If Not IsNothing(Request("IdEstudioEscenario")) Then
                idEstudioEscenario = Request("IdEstudioEscenario")
                vistaReporte = 3
                lblRuta3.Visible = True
            End If
            ' Builds the threat list and the matrix only here, on the first request.
            LlenarDatosRI(vistaReporte)
            CrearSemaforo()
            ' Integers are stored as label text; the conversions below turn them back into
            ' integers on each request.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdEstudioCategoria.Text = idEstudioCategoria
            lblIdEstudioArea.Text = idEstudioArea
            lblIdEstudioEscenario.Text = idEstudioEscenario
            lblVistaReporte.Text = vistaReporte
        End If
        ' An empty label keeps the field at its current value, 0 on a postback.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = lblIdEstudioCategoria.Text
        End If
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = lblIdEstudioEscenario.Text
        End If
        If lblVistaReporte.Text <> "" Then
            vistaReporte = lblVistaReporte.Text
        End If
        ' Shows only the title label that matches the view; with view 0 none is shown.
        If vistaReporte = 1 Then
            lblReporteRICategoria.Visible = True
        ElseIf vistaReporte = 2 Then
            lblReporteRIAreas.Visible = True
        ElseIf vistaReporte = 3 Then
            lblReporteRIEscenarios.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the study, fills the company and study name labels, and returns the company id by
    ''' reading back the label it just set. Only the first row of TblEstudio is read, so the study
    ''' must exist.
    ''' </summary>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer
        Dim servicioEtapaUnoSGR As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicioEtapaUnoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim estudio As DsEstudio
        estudio = servicioEtapaUnoSGR.CargarEstudio(idEstudio)

        lblIdEmpresa.Text = estudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = estudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = estudio.TblEstudio(0).nombreEstudio
        ' A study that is not finished asks the threat queries to update state; LlenarDatosRI can
        ' still turn this off.
        If Not estudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' Binds the threat list for the selected element and writes its heading. identificador 1
    ''' queries by category, 2 by area, and any other value by scenario.
    ''' </summary>
    Private Sub LlenarDatosRI(ByVal identificador As Integer)
        Dim amenazas As DsEstudioAmenaza
        Dim servicioEtapaTresSGR As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres
        servicioEtapaTresSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim servicioEtapaDosSGR As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        servicioEtapaDosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' The session must hold a Sesion object under WebCambios.DATOS_SESION, or reading IdPerfil
        ' fails.
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        ' Profile 6 always queries with actualizarEstado False; every other profile keeps the
        ' value set by ObtenerIdEmpresa.
        If sesion.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        If identificador = 1 Then
            amenazas = servicioEtapaDosSGR.ConsultarAmenazasPorCategoria(idEstudioCategoria, actualizarEstado)
            Dim estudioCategoria As DsEstudioCategoria = servicioEtapaTresSGR.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
            ' The heading is the localized word, the element's id, a colon with two spaces, and
            ' its description. For category 3 described as "Fraude" it reads "<lblCategoria text>
            ' 3:  Fraude".
            lblElemento.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & " " & estudioCategoria.TblEstudioCategoria(0).idCategoriaRiesgo & ":  " & estudioCategoria.TblEstudioCategoria(0).descripcionCategoria
        ElseIf identificador = 2 Then
            amenazas = servicioEtapaDosSGR.ConsultarAmenazasPorAreaOrganizacional(idEstudioArea, actualizarEstado)
            Dim estudioArea As DsEstudioArea = servicioEtapaTresSGR.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
            lblElemento.Text = GetGlobalResourceObject("Idioma", "lblArea") & " " & estudioArea.TblEstudioArea(0).idArea & ":  " & estudioArea.TblEstudioArea(0).nombreArea
        Else
            amenazas = servicioEtapaDosSGR.ConsultarAmenazasPorEscenario(idEstudioEscenario, actualizarEstado)
            Dim estudioEscenario As DsEstudioEscenario = servicioEtapaTresSGR.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
            lblElemento.Text = GetGlobalResourceObject("Idioma", "lblEscenario") & " " & estudioEscenario.TblEstudioEscenario(0).idEscenario & ":  " & estudioEscenario.TblEstudioEscenario(0).descripcionEscenario
        End If

        gvListaAmenaza.DataSource = amenazas
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Builds the risk matrix: one row per probability level and one column per impact level. Each
    ''' cell gets a colored read-only text box that lists the ids of the threats falling in that
    ''' combination for the current view.
    ''' </summary>
    Private Sub CrearSemaforo()
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim estadoSemaforo As String
        Dim idCelda As Integer
        Dim celdaSemaforo As TableCell
        Dim nivelCriticidad As DsCriticidad
        Dim impacto As DsImpacto
        Dim nivelImpacto As Label
        Dim valorImpacto As Label
        Dim probabilidad As DsProbabilidad
        Dim servicioEtapaDosSGR As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        servicioEtapaDosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim amenazas As DsEstudioAmenaza
        Dim textoSemaforo As TextBox

        probabilidad = servicio.ConsultarProbabilidad(idEmpresa)
        impacto = servicio.ConsultarImpacto(idEmpresa)
        ' Column layout: 0 is idProbabilidad, 1 is the probability value under the localized
        ' lblValor caption, and 2 onward hold one column per impact row, in table order and named
        ' by its value. A repeated impact value would repeat a column name, which
        ' DataTable.Columns.Add rejects.
        Dim datosSemaforo As New DataTable()
        Dim colIdProbabilidad As Type = System.Type.GetType("System.Int32")
        Dim colTexto As Type = System.Type.GetType("System.String")
        Dim valorProb As String = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblValor")))
        datosSemaforo.Columns.Add("idProbabilidad", colIdProbabilidad)
        datosSemaforo.Columns.Add(valorProb, colIdProbabilidad)
        idCelda = 0
        For Each filaImpacto As DsImpacto.TblImpactoRow In impacto.TblImpacto
            datosSemaforo.Columns.Add(CStr(filaImpacto.valorImpacto), colTexto)
        Next
        Dim fila As DataRow
        ' The impact columns stay empty in the data; their cells are filled with controls after
        ' binding.
        For Each valorProbabilidad As DsProbabilidad.tblProbabilidadRow In probabilidad.tblProbabilidad
            fila = datosSemaforo.NewRow()
            fila("idProbabilidad") = valorProbabilidad.idProbabilidad
            fila(valorProb) = valorProbabilidad.valorProbabilidad
            datosSemaforo.Rows.Add(fila)
        Next
        gvSemaforo.DataSource = datosSemaforo
        gvSemaforo.DataBind()

        gvSemaforo.HeaderRow.Cells.Item(0).Visible = True
        gvSemaforo.HeaderRow.Cells.Item(0).Visible = False
        ' Each data row hides the id cell and bolds the probability value, which is read back from
        ' cell 1's text as the probability for every cell in the row.
        For Each filaGrid As GridViewRow In gvSemaforo.Rows
            If (filaGrid.RowType = DataControlRowType.DataRow) Then
                filaGrid.Cells.Item(0).Visible = False
                filaGrid.Cells.Item(1).Font.Bold = True
                ' Grid cell idCelda maps to impact row idCelda - 2, matching the order the columns
                ' were added: cell 2 is the first impact level, cell 3 the second.
                For idCelda = 2 To filaGrid.Cells.Count() - 1
                    celdaSemaforo = filaGrid.Cells.Item(idCelda)
                    textoSemaforo = New TextBox
                    textoSemaforo.Width = 100
                    textoSemaforo.Height = 80
                    textoSemaforo.TextMode = TextBoxMode.MultiLine
                    celdaSemaforo.Controls.Add(textoSemaforo)

                    ' The impact id and value ride along in hidden labels inside the cell; the
                    ' value label's text then feeds the color and threat lookups.
                    nivelImpacto = New Label
                    nivelImpacto.Text = impacto.TblImpacto.Item(idCelda - 2).idImpacto
                    nivelImpacto.Visible = False
                    celdaSemaforo.Controls.Add(nivelImpacto)

                    valorImpacto = New Label
                    valorImpacto.Text = impacto.TblImpacto.Item(idCelda - 2).valorImpacto
                    valorImpacto.Visible = False
                    celdaSemaforo.Controls.Add(valorImpacto)

                    ' The color comes from the service for this probability value, impact value
                    ' and company; only the first row's colorNivel is read. A name not listed
                    ' below leaves the default colors.
                    nivelCriticidad = servicioEtapaDosSGR.ObtenerColorSemaforoRiesgoInherente(CInt(filaGrid.Cells.Item(1).Text), CInt(valorImpacto.Text), idEmpresa)
                    estadoSemaforo = nivelCriticidad.TblCriticidad(0).colorNivel
                    If estadoSemaforo = "rojo" Then
                        textoSemaforo.BackColor = System.Drawing.Color.Red
                    ElseIf estadoSemaforo = "amarillo" Then
                        textoSemaforo.BackColor = System.Drawing.Color.Yellow
                    ElseIf estadoSemaforo = "verde" Then
                        textoSemaforo.BackColor = System.Drawing.Color.Green
                        textoSemaforo.ForeColor = System.Drawing.Color.White
                    ElseIf estadoSemaforo = "naranja" Then
                        textoSemaforo.BackColor = System.Drawing.Color.Orange
                    End If

                    ' Chooses the per-cell threat query by view, like LlenarDatosRI, with 0
                    ' falling into the scenario branch.
                    If vistaReporte = 1 Then
                        amenazas = servicioEtapaDosSGR.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRI(idEstudioCategoria, CInt(filaGrid.Cells.Item(1).Text), CInt(valorImpacto.Text))
                    ElseIf vistaReporte = 2 Then
                        amenazas = servicioEtapaDosSGR.ConsultarAmenazasDeAreaPorCeldaSemaforoRI(idEstudioArea, CInt(filaGrid.Cells.Item(1).Text), CInt(valorImpacto.Text))
                    Else
                        amenazas = servicioEtapaDosSGR.ConsultarAmenazasDeEscenarioPorCeldaSemaforoRI(idEstudioEscenario, CInt(filaGrid.Cells.Item(1).Text), CInt(valorImpacto.Text))
                    End If
                    Dim datos As String = ""
                    ' Each id is preceded by a line break, so threats 4 and 7 give vbCrLf & "4" &
                    ' vbCrLf & "7", and a cell with no threats stays empty.
                    For Each contenido As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza
                        datos = datos & vbCrLf & contenido.idAmenaza
                    Next
                    textoSemaforo.Text = datos
                    textoSemaforo.ReadOnly = True
                    textoSemaforo.Font.Size = 12
                Next
                idCelda = 2
            End If
        Next
        ' Copies header texts into the footer shifted one cell left, so the footer labels the
        ' visible columns under the matrix. With two impact levels the header has 4 cells; footer
        ' cells 0 to 2 get the texts of header cells 1 to 3.
        For idCelda = 1 To gvSemaforo.HeaderRow.Cells.Count() - 1
            gvSemaforo.FooterRow.Cells.Item(idCelda - 1).Text = gvSemaforo.HeaderRow.Cells(idCelda).Text
        Next
        ' After the loop idCelda equals the header cell count, so this hides the last footer cell,
        ' which received no text.
        gvSemaforo.FooterRow.Cells.Item(idCelda - 1).Visible = False
        gvSemaforo.HeaderRow.Visible = False
    End Sub
#End Region

#Region "Controles"
    ''' <summary>
    ''' Returns to the element list with the current view and study.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarElementosReporteRI.aspx?VistaReporte=" & vistaReporte & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Colors column 6 of each threat row from the hidden lblColor label in that row. The grid
    ''' markup must hold both, or FindControl returns Nothing and reading its text fails.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label
            Dim colorNivel As String
            lblColor = e.Row.FindControl("lblColor")
            colorNivel = lblColor.Text
            If colorNivel = "rojo" Then
                e.Row.Cells(6).BackColor = System.Drawing.Color.Red
            ElseIf colorNivel = "amarillo" Then
                e.Row.Cells(6).BackColor = System.Drawing.Color.Yellow
            ElseIf colorNivel = "naranja" Then
                e.Row.Cells(6).BackColor = System.Drawing.Color.Orange
            ElseIf colorNivel = "verde" Then
                e.Row.Cells(6).BackColor = System.Drawing.Color.Green
                e.Row.Cells(6).ForeColor = System.Drawing.Color.White
            End If
        End If
    End Sub

#End Region

#Region "Reporte"
    ''' <summary>
    ''' Opens the printable report, passing whichever element id matches the view. View 0 sends the
    ''' scenario id, which is 0 unless one was given.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Dim idEstRelacionado As Integer
        If vistaReporte = 1 Then
            idEstRelacionado = idEstudioCategoria
        ElseIf vistaReporte = 2 Then
            idEstRelacionado = idEstudioArea
        Else
            idEstRelacionado = idEstudioEscenario
        End If
        Response.Redirect("../Reportes/Etapa2/ReporteRiesgoInherentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioRelacionado=" & idEstRelacionado & "&VistaReporte=" & vistaReporte)
    End Sub
#End Region
End Class
