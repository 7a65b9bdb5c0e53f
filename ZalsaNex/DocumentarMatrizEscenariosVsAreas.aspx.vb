Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Public Class DocumentarMatrizEscenariosVsAreas
    Inherits BasePage
#Region "Propiedades"

    ''' <summary>
    ''' Instance fields are reset on every request, so Page_Load reloads both ids from the hidden
    ''' labels before any button handler reads them.
    ''' </summary>
    Dim idEmpresa, idEstudio As Integer ' Identificador de Estudio especifico
    ''' <summary>
    ''' Only obtenerNombreEmpresaAndEstudio sets this flag, and only when the study is not finished;
    ''' it must run before ManejarEstadosMatrizEscenariosAreas, which reads it.
    ''' </summary>
    Dim actualizarEstado As Boolean 'Variables auxiliares

#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        ' The first request reads the ids from the query string, loads the names, updates states,
        ' syncs the scenario-area records and builds the matrix. Every request then rebuilds the
        ' matrix from the label values.
        If Not IsPostBack Then
            '' ''Obtener Valor de la reulta de la pantalla anterior
            If Not IsNothing(Request("IdEstudio")) Then
                ' CInt throws if IdEstudio is present but not numeric. If the key is missing,
                ' idEstudio stays 0 and the label below stores "0".
                idEstudio = CInt(Request("IdEstudio"))

                ''obtiene los nombres 
                obtenerNombreEmpresaAndEstudio(idEstudio)

                '' '' Manejar estados 
                Me.ManejarEstadosMatrizEscenariosAreas(idEstudio)

                ''Asignar las correlaciones a las tablas respectivas
                ActualizarRelacionesEscenarioArea(idEstudio)

                ''Llamar a la matriz
                CrearMatriz(idEstudio)
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            ' The labels hold the ids across postbacks; a missing query value is stored as "0",
            ' not as an empty string.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio

        End If

        ' The page Load event fires before click events, so btnVolver_Click and btnReporte_Click
        ' see the ids restored here.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If (lblIdEstudio.Text <> "") Then
            idEstudio = CInt(lblIdEstudio.Text)
            ' The matrix is rebuilt on every request because the LinkButtons and Labels in its
            ' cells are added in code and are not recreated automatically.
            CrearMatriz(idEstudio)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------
    'NOMBRE: CrearMatriz
    'FECHA: 02/03/2014
    'DESCRIPCION: Crea la matriz para documentar el riesgo
    '----------------------------------------------------------------------------------------------------------------------------

    Private Sub CrearMatriz(ByVal idEstudio As Integer)
        ' Builds a DataTable with three fixed columns and one column per area, binds it to
        ' gvMatriz, then fills each area cell with a link. Building the grid also creates or
        ' deletes EscenarioArea records, so it writes data as well as showing it.
        Dim tablaCeldas As TableCell

        Dim nombreAreas As DsEstudioArea = Nothing
        Dim dsEstudiosEscenarios As DsEstudioEscenario = Nothing
        Dim nombreEscenario As String
        Dim dependencia As String


        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim servicioEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        ' The column order follows the row order of nombreAreas; the cell loop below depends on
        ' both orders matching.
        nombreAreas = servicioEtapaTres.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
        dsEstudiosEscenarios = servicioEtapaTres.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        Dim tablaMatriz As New DataTable()
        Dim tdi As Type
        Dim tds As Type
        Dim columna As Integer

        tdi = Type.GetType("System.Int32")
        tds = Type.GetType("System.String")
        ' A single space and a double space give two distinct DataTable column names whose headers
        ' appear blank in the grid.
        dependencia = " "
        nombreEscenario = "  "

        tablaMatriz.Columns.Add("idEstudioEscenario", tdi)
        tablaMatriz.Columns.Add(dependencia, tdi)
        tablaMatriz.Columns.Add(nombreEscenario, tds)

        columna = 0
        For Each Area As DsEstudioArea.TblEstudioAreaRow In nombreAreas.TblEstudioArea
            ' The idArea prefix keeps column names unique when two areas share a name. For
            ' example, area 7 "Ventas" becomes column "7 Ventas".
            tablaMatriz.Columns.Add(Area.idArea & " " & (Area.nombreArea), tds)
        Next

        Dim filaMatriz As DataRow
        For Each escenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudiosEscenarios.TblEstudioEscenario
            filaMatriz = tablaMatriz.NewRow()
            filaMatriz("idEstudioEscenario") = escenario.idEstudioEscenario
            filaMatriz(dependencia) = escenario.idEscenario
            filaMatriz(nombreEscenario) = escenario.descripcionEscenario
            tablaMatriz.Rows.Add(filaMatriz)
        Next

        ' Only the three fixed columns get values; the area columns stay empty until the loop
        ' below fills them with controls.
        gvMatriz.DataSource = tablaMatriz
        gvMatriz.DataBind()
        If gvMatriz.HeaderRow IsNot Nothing Then
            ' Column 0 holds idEstudioEscenario and is hidden in the header and the rows, but its
            ' cell text is still read on the server to build the links.
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
        End If

        ' Recorrer las filas y columnas para establecer los linkbutton
        Dim fila As GridViewRow
        For Each fila In gvMatriz.Rows
            If (fila.RowType = DataControlRowType.DataRow) Then
                fila.Cells(0).Visible = False
                fila.Cells(1).Font.Bold = True
                fila.Cells(2).Font.Bold = True

                ' Area cells start at index 3. With 3 areas the grid has 6 cells, so columna runs
                ' from 3 to 5 and maps to area rows 0 to 2.
                For columna = 3 To fila.Cells.Count - 1
                    tablaCeldas = fila.Cells(columna)
                    Dim lbRiesgo As LinkButton
                    lbRiesgo = New LinkButton()
                    lbRiesgo.Text = String.Format(GetGlobalResourceObject("Idioma", "lnkDocumentarOcurrencia"))
                    tablaCeldas.Controls.Add(lbRiesgo)
                    tablaCeldas.Height = 60
                    Dim lbl As Label
                    lbl = New Label
                    ' The hidden label carries the idEstudioArea for this cell; the id is read
                    ' back from lbl.Text for the queries and the URL.
                    lbl.Text = nombreAreas.TblEstudioArea(columna - 3).idEstudioArea 'Para setear el valor del área dentro del radiobutton
                    lbl.Visible = False
                    tablaCeldas.Controls.Add(lbl)
                    ''write the id dependencia, id escenario
                    ''1. Obtener el idEscenario dependencia 

                    Dim dsEsenarioArea As DsEscenarioArea = servicioEtapaTres.ConsultarAmenazasEnEscenarioAndDependencia(CInt(fila.Cells(0).Text), CInt(lbl.Text))
                    ' The link posts to the documentation page with both ids in the query string
                    ' instead of posting back to this page.
                    lbRiesgo.PostBackUrl = "DocumentarOcurrenciaEscenarioArea.aspx?IdEstudioEscenario=" + fila.Cells(0).Text + "&IdEstudioArea=" + lbl.Text
                    ' If the scenario and area share threats, the link is shown and a missing
                    ' EscenarioArea record is created. If not, the link is hidden and any existing
                    ' record is removed.
                    If (dsEsenarioArea.TblEscenarioArea.Count <> 0) Then
                        lbRiesgo.Visible = True
                        Dim dsEsenarioAreaAux As New DsEscenarioArea
                        dsEsenarioAreaAux = servicioEtapaTres.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(CInt(fila.Cells(0).Text), CInt(lbl.Text))
                        If (dsEsenarioAreaAux.TblEscenarioArea.Count = 0) Then
                            'Crear el EscenarioArea
                            dsEsenarioAreaAux.TblEscenarioArea.AddTblEscenarioAreaRow(dsEsenarioAreaAux.TblEscenarioArea.NewTblEscenarioAreaRow())
                            ' The new row gets idEscenarioArea 0; the two foreign keys come from
                            ' the hidden column 0 and the label.
                            dsEsenarioAreaAux.TblEscenarioArea(0).idEscenarioArea = 0
                            dsEsenarioAreaAux.TblEscenarioArea(0).idEstudioEscenario = CInt(fila.Cells(0).Text)
                            dsEsenarioAreaAux.TblEscenarioArea(0).idEstudioArea = CInt(lbl.Text)
                            servicioEtapaTres.GuardarEscenarioArea(dsEsenarioAreaAux)
                        End If
                    Else
                        lbRiesgo.Visible = False
                        Dim dsEsenarioAreaAux As New DsEscenarioArea
                        dsEsenarioAreaAux = servicioEtapaTres.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(CInt(fila.Cells(0).Text), CInt(lbl.Text))
                        If (dsEsenarioAreaAux.TblEscenarioArea.Count <> 0) Then
                            'Eliminar el EscenarioArea
                            servicioEtapaTres.EliminarEscenarioArea(dsEsenarioAreaAux.TblEscenarioArea(0).idEscenarioArea)
                        End If
                    End If

                Next
                columna = 3
            End If
        Next
    End Sub

#Region "Matriz de resultados"

    ''' <summary>
    ''' Delegates the stage-three state change to the service, but only when the study is not
    ''' finished and the user's profile is not 6.
    ''' </summary>
    Private Sub ManejarEstadosMatrizEscenariosAreas(ByVal idEstudio As Integer)
        'Servicios 
        Dim servicioEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim objSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        'Muestra o no editar o terminar el estudio
        If objSesion.IdPerfil <> 6 And actualizarEstado = True Then
            servicioEtapaTres.ManejarEstadosMatrizEscenariosAreas(idEstudio)
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Reads row 0 of the loaded study. An empty result throws on Item(0) before the labels or the
    ''' flag are set.
    ''' </summary>
    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        If (dsEstudio.TblEstudio(0).terminado = False) Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Returns to the risk-map page with the ids that Page_Load restored from the labels.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ElaborarMapadeRiesgos.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub

    ''' <summary>
    ''' Opens the stage-three report with the same two ids.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionEscenariosAreasOrganizacionales.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub

    ''' <summary>
    ''' For each scenario-area pair from the stage-two queries, removes the EscenarioArea record
    ''' when the pair has no shared threats. This method never creates records; only CrearMatriz
    ''' does.
    ''' </summary>
    Private Sub ActualizarRelacionesEscenarioArea(ByVal idEstudio As Object)
        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsAreas As DsEstudioArea = servicioEtapaDos.ConsultarAreasPorIdEstudio(CInt(idEstudio))
        Dim dsEscenarios As DsEstudioEscenario = servicioEtapaDos.ConsultarEscenariosPorIdEstudio(CInt(idEstudio))

        Dim servicioEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEscenarioArea As DsEscenarioArea
        ' The cost grows with the product of scenarios and areas. For example, 2 scenarios and 3
        ' areas make 6 threat queries, plus one lookup for each pair without threats.
        For Each filaEscenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEscenarios.TblEstudioEscenario.Rows

            For Each filaArea As DsEstudioArea.TblEstudioAreaRow In dsAreas.TblEstudioArea.Rows
                dsEscenarioArea = servicioEtapaTres.ConsultarAmenazasEnEscenarioAndDependencia(filaEscenario.idEstudioEscenario, filaArea.idEstudioArea)
                ' Pairs that have threats are left unchanged, whether or not a record exists for
                ' them.
                If (dsEscenarioArea.TblEscenarioArea.Count = 0) Then
                    'miro si existe un escenario area que tenga ese id estudio escenario y id de estudio area
                    Dim dsEsenarioAreaAux As New DsEscenarioArea
                    dsEsenarioAreaAux = servicioEtapaTres.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(filaEscenario.idEstudioEscenario, filaArea.idEstudioArea)
                    If (dsEsenarioAreaAux.TblEscenarioArea.Count <> 0) Then
                        'Eliminar el EscenarioArea
                        servicioEtapaTres.EliminarEscenarioArea(dsEsenarioAreaAux.TblEscenarioArea(0).idEscenarioArea)
                    End If
                End If
            Next
        Next

    End Sub



End Class
