Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio


''' <summary>
''' Builds a grid of study areas against the study's critical risk categories, where each cell holds
''' a link for documenting occurrences of that area-category pair. On the first request it reads the
''' study id from the query string, shows the study and company names, lets the stage three service
''' update matrix states, removes area-category records that have no threats, and builds the grid.
''' The ids are kept in labels so that every postback can restore them and rebuild the grid with its
''' dynamically created links. Building the grid also keeps area-category records in step with
''' threats, and the two buttons redirect with the restored ids.
''' </summary>
Public Class DocumentarMatrizAreasVsRiesgos
    Inherits BasePage

    ''' <summary>
    ''' Identificador de la empresa
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Identificador del estudio
    ''' </summary>
    Private idEstudio As Integer
    ''' <summary>
    ''' Set to True only by obtenerNombreEmpresaAndEstudio when the study is not finished, and read
    ''' by ManejarEstadosMatrizAreasCategorias; it is not persisted, so it only matters during the
    ''' first request.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEstudio")) Then
                'El estudio no hace parte de la lista inicialmente creada.
                idEstudio = CInt(Request.Item("IdEstudio"))
                ' Must run before ManejarEstadosMatrizAreasCategorias, because it sets
                ' actualizarEstado, which otherwise stays False and skips the state update.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ManejarEstadosMatrizAreasCategorias(idEstudio)
                ' Stale area-category records are removed before the grid is built for the first
                ' time.
                ActualizarRelacionesAreaCategoria(idEstudio)
                CrearMatriz(idEstudio)
            End If

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
            End If

            ' The ids survive postbacks in these labels; when a query value is absent, CStr writes
            ' "0", so the labels are never empty after the first request.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)

        End If
        ' Runs on every request, so the ids are restored before click handlers such as
        ' btnVolver_Click use the fields.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
            ' The LinkButtons and hidden labels are added at run time and are not recreated
            ' automatically, so the matrix is rebuilt on every request; on a first request with
            ' IdEstudio, this is the second build.
            CrearMatriz(idEstudio)
        End If
    End Sub

    Private Sub CrearMatriz(ByVal idEstudio As Integer)
        Dim tablaControles As TableCell
        Dim todasLasCategorias As DsEstudioCategoria
        Dim todasLasAreas As DsEstudioArea
        Dim i As Integer
        Dim tablaMatriz As DataTable
        Dim tableRow As DataRow
        Dim primerRenglon As String
        Dim encabezadoAreas As String
        Dim lblCategoria As Label
        Dim consultarCategoriaxArea As DsAreaCategoria
        Dim boton As LinkButton
        Dim EtapasServicio As ISistemaGestionRiesgosEtapaTres
        Dim ETAPAS_SERVICIO_DOS As ISistemaGestionRiesgosEtapaDos

        ETAPAS_SERVICIO_DOS = CType( _
           LocalizadorServicios.ObtenerServicio( _
           LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
           ISistemaGestionRiesgosEtapaDos)

        EtapasServicio = CType( _
            LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
            ISistemaGestionRiesgosEtapaTres)

        ' The order of these category rows fixes the order of the category columns, and the cell
        ' loop below relies on that order.
        todasLasCategorias = EtapasServicio.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)
        todasLasAreas = EtapasServicio.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        tablaMatriz = New DataTable
        'Para todas las columnas, se define este tipo de datos.
        Dim tipoAreas As System.Type = System.Type.GetType("System.Int32")
        Dim tipoCategorias As System.Type = System.Type.GetType("System.String")

        primerRenglon = " "
        encabezadoAreas = "  "
        'Define el tipo de datos de las tres primeras columnas, las cuales corresponden al identificador del Estudio-Area, al identificador del Area y al nombre del Area respectivamente.
        tablaMatriz.Columns.Add("idEstudioArea", tipoAreas)
        ' Column names must be unique, so one space and two spaces are used, which gives the id
        ' and name columns blank headers.
        tablaMatriz.Columns.Add(primerRenglon, tipoAreas)
        tablaMatriz.Columns.Add(encabezadoAreas, tipoCategorias)

        i = 0

        'Añade el encabezado de las columnas correspondientes a las categorías críticas.
        For Each itemCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In todasLasCategorias.TblEstudioCategoria
            ' A category with idCategoriaRiesgo 5 and description "Fire" gets the header "5 Fire";
            ' its cells stay empty and receive controls after binding.
            tablaMatriz.Columns.Add(CStr(itemCategoria.idCategoriaRiesgo) + " " + itemCategoria.descripcionCategoria, tipoCategorias)
        Next

        'Toma cada una de las areas y las combina con las categorias.
        For Each CategoriaRiesgosPorArea As DsEstudioArea.TblEstudioAreaRow In todasLasAreas.TblEstudioArea
            tableRow = tablaMatriz.NewRow()
            tableRow.Item("idEstudioArea") = CategoriaRiesgosPorArea.idEstudioArea
            tableRow.Item(primerRenglon) = CategoriaRiesgosPorArea.idArea
            tableRow.Item(encabezadoAreas) = CategoriaRiesgosPorArea.nombreArea
            tablaMatriz.Rows.Add(tableRow)
        Next CategoriaRiesgosPorArea

        gvMatriz.DataSource = tablaMatriz
        gvMatriz.DataBind()

        ' Hides the idEstudioArea column in the header; the data cells of that column are hidden
        ' in the loop below.
        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
        End If

        For Each gridRow As GridViewRow In gvMatriz.Rows
            If gridRow.RowType = DataControlRowType.DataRow Then
                gridRow.Cells(0).Visible = False
                gridRow.Cells(1).Font.Bold = True
                gridRow.Cells(2).Font.Bold = True
                'Inicio en la cuarta columna de cada renglón, por ser la primera que corresponde
                'a las Categorías.
                For i = 3 To gridRow.Cells.Count - 1
                    ' Grid column i maps to category i - 3; with two categories, column 4 uses row
                    ' 1 of TblEstudioCategoria.
                    tablaControles = gridRow.Cells(i)

                    boton = New LinkButton
                    boton.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lnkDocumentarOcurrencia")))
                    tablaControles.Controls.Add(boton)
                    tablaControles.Width = 100
                    tablaControles.Height = 60

                    lblCategoria = New Label
                    ' This invisible label carries the idEstudioCategoria for the cell and
                    ' supplies the id used in the queries and link below.
                    lblCategoria.Text = CStr(todasLasCategorias.TblEstudioCategoria.Item(i - 3).idEstudioCategoria)
                    lblCategoria.Visible = False
                    tablaControles.Controls.Add(lblCategoria)

                    ' Cell 0 is hidden, but its text still holds the idEstudioArea on the server.
                    consultarCategoriaxArea = EtapasServicio.ConsultarAmenazasEnAreaAndCategoria(CInt(gridRow.Cells(0).Text), CInt(lblCategoria.Text))

                    ' PostBackUrl makes the link post the page to the documenting page, with both
                    ' ids in the query string.
                    boton.PostBackUrl = "DocumentarOcurrenciaAreaCategoria.aspx?IdEstudioArea=" + gridRow.Cells(0).Text + "&IdEstudioCategoria=" + lblCategoria.Text

                    ' Each build syncs the stored pair with its threats: a pair with threats shows
                    ' the link and gets a record if none exists, and a pair without threats hides
                    ' the link and loses its record.
                    If consultarCategoriaxArea.TblAreaCategoria.Count <> 0 Then
                        boton.Visible = True
                        Dim guardarAreaCategoria As DsAreaCategoria = New DsAreaCategoria
                        guardarAreaCategoria = EtapasServicio.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(CInt(gridRow.Cells(0).Text), CInt(lblCategoria.Text))
                        If guardarAreaCategoria.TblAreaCategoria.Count = 0 Then
                            guardarAreaCategoria.TblAreaCategoria.AddTblAreaCategoriaRow(guardarAreaCategoria.TblAreaCategoria.NewTblAreaCategoriaRow())
                            ' An idAreaCategoria of 0 marks the row as new for
                            ' GuardarAreaCategoria.
                            guardarAreaCategoria.TblAreaCategoria(0).idAreaCategoria = 0
                            guardarAreaCategoria.TblAreaCategoria(0).idEstudioArea = CInt(gridRow.Cells(0).Text)
                            guardarAreaCategoria.TblAreaCategoria(0).idEstudioCategoria = CInt(lblCategoria.Text)
                            EtapasServicio.GuardarAreaCategoria(guardarAreaCategoria)
                        End If
                    Else
                        boton.Visible = False
                        Dim eliminarAreaCategoria As DsAreaCategoria = New DsAreaCategoria
                        eliminarAreaCategoria = EtapasServicio.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(CInt(gridRow.Cells(0).Text), CInt(lblCategoria.Text))
                        If eliminarAreaCategoria.TblAreaCategoria.Count <> 0 Then
                            EtapasServicio.EliminarAreaCategoria(eliminarAreaCategoria.TblAreaCategoria(0).idAreaCategoria)
                        End If


                    End If

                Next

                i = 3 ' Inicializa la variable en 3, por causa que el ciclo for continuara con las demás filas hasta cumplir la condición.

            End If
        Next



    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim estudio As DsEstudio
        Dim ETAPAS_SERVICIO_UNO As ISistemaGestionRiesgosEtapaUno

        ETAPAS_SERVICIO_UNO = CType( _
            LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
            ISistemaGestionRiesgosEtapaUno)

        estudio = ETAPAS_SERVICIO_UNO.CargarEstudio(idEstudio)

        ' Expects the loaded study to have at least one row; the code reads row 0 without
        ' checking.
        lblNombreEstudio.Text = estudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = estudio.TblEstudio(0).nombreEmpresa

        ' Only an unfinished study enables the state update in
        ' ManejarEstadosMatrizAreasCategorias.
        If estudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Actualiza los estados de las áreas y categorias en caso de que el perfil sea de asesor o avanzado y el estudio esté en estado incompleto
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Private Sub ManejarEstadosMatrizAreasCategorias(ByVal idEstudio As Integer)
        Dim sesion As Sesion
        Dim EtapasServicio As ISistemaGestionRiesgosEtapaTres

        EtapasServicio = CType( _
          LocalizadorServicios.ObtenerServicio( _
          LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
          ISistemaGestionRiesgosEtapaTres)
        sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' And does not short-circuit, so the session object must exist even when actualizarEstado
        ' is False; profile 6 never triggers the update.
        If sesion.IdPerfil <> 6 And actualizarEstado Then
            EtapasServicio.ManejarEstadosMatrizAreasCategorias(idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' Redirige al Mapa de Riesgos
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEmpresa and idEstudio hold the values restored from the labels in Page_Load, which
        ' runs before this handler.
        Response.Redirect("ElaborarMapaDeRiesgos.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub

    ''' <summary>
    ''' Muestra la página del Reporte de Matríz de Relación de Áreas vs Categoría de riesgos
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionAreasCategoriasRiesgo.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub

    Private Sub ActualizarRelacionesAreaCategoria(ByVal idEstudio As Object)
        Dim areas As DsEstudioArea
        Dim categorias As DsEstudioCategoria
        Dim DSareaCategoria As DsAreaCategoria

        Dim ServicioEtapas As ISistemaGestionRiesgosEtapaDos = CType( _
            LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
            ISistemaGestionRiesgosEtapaDos)

        ' Unlike CrearMatriz, this uses the stage two queries, which have no stage-three filter.
        categorias = ServicioEtapas.ConsultarCategoriasCriticasPorEstudio(CInt(idEstudio))

        areas = ServicioEtapas.ConsultarAreasPorIdEstudio(CInt(idEstudio))

        Dim categoriasEtapaTres As ISistemaGestionRiesgosEtapaTres

        categoriasEtapaTres = CType( _
            LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
            ISistemaGestionRiesgosEtapaTres)

        For Each drAreas As DsEstudioArea.TblEstudioAreaRow In areas.TblEstudioArea.Rows
            For Each drCategorias As DsEstudioCategoria.TblEstudioCategoriaRow In categorias.TblEstudioCategoria.Rows
                ' One threat query per area-category pair; 4 areas and 3 categories make 12
                ' queries, plus one lookup for each pair without threats.
                DSareaCategoria = categoriasEtapaTres.ConsultarAmenazasEnAreaAndCategoria(drAreas.idEstudioArea, drCategorias.idEstudioCategoria)

                ' This pass only deletes records for pairs without threats; CrearMatriz creates
                ' the missing ones.
                If DSareaCategoria.TblAreaCategoria.Count = 0 Then
                    Dim areaCategoria As New DsAreaCategoria
                    areaCategoria = categoriasEtapaTres.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(drAreas.idEstudioArea, drCategorias.idEstudioCategoria)
                    If areaCategoria.TblAreaCategoria.Count <> 0 Then
                        categoriasEtapaTres.EliminarAreaCategoria(areaCategoria.TblAreaCategoria(0).idAreaCategoria)
                    End If
                End If
            Next
        Next

    End Sub


End Class
