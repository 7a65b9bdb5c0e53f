Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls


''' <summary>
''' Builds a matrix page for one risk study, with one row per scenario and one column per critical
''' risk category. Each cell can link to the page that documents occurrences for that
''' scenario–category pair. On the first request the page loads the study names, which sets the
''' `actualizarEstado` flag. It then lets the service update matrix states when allowed, deletes
''' pair records that have no threats, and builds the grid. Building the grid also keeps the
''' scenario–category records in step with the threats: it creates a missing record where threats
''' exist and deletes one where none exist.
''' </summary>
Public Class DocumentarMatrizEscenariosVsRiesgos
    Inherits BasePage

    Dim idEmpresa As Integer

    Dim idEstudio As Integer

    ''' <summary>
    ''' Starts as False on every request; only obtenerNombreEmpresaAndEstudio sets it to True, so
    ''' that call must run before ManejarEstadosMatrizEscenariosCategorias reads it.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        ' The calls below run in a fixed order: load names and set the flag, manage states, delete
        ' pairs without threats, then build the matrix.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ManejarEstadosMatrizEscenariosCategorias(idEstudio)
                ActualizarRelacionesEscenarioCategoria(idEstudio)
                CrearMatriz(idEstudio)
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            ' The labels carry both ids across postbacks. When a query parameter is missing, the
            ' field's default of 0 is stored as "0", not as an empty string.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio

        End If


        ' Load runs before the button click handlers, so the ids restored here are the ones the
        ' redirect URLs use.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
            ' The grid is rebuilt on every request because the LinkButtons and hidden labels are
            ' added at run time and are not kept between postbacks.
            CrearMatriz(idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' Fills a DataTable and binds it to gvMatriz, then decorates each category cell. Each cell
    ''' gets a link and a hidden idEstudioCategoria label. While decorating, the method creates or
    ''' deletes the matching scenario–category record, so a page view also writes data.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEstudio As Integer)

        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim sistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim dsEstudioCategoria As DsEstudioCategoria = sistemaGestionRiesgosEtapaTres.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)

        Dim dsEstudioEscenario As DsEstudioEscenario = sistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
        ''Construír Cabeceras

        Dim table As New DataTable()
        Dim tipoEntero As Type = System.Type.[GetType]("System.Int32")
        Dim tipoCadena As Type = System.Type.[GetType]("System.String")

        ' Single-space and double-space names give these two columns near-blank headers while
        ' keeping the column names distinct.
        Dim colCE As String = " "
        Dim colDescEscenario As String = "  "
        table.Columns.Add("idEstudioEscenario", tipoEntero)
        table.Columns.Add(colCE, tipoEntero)
        table.Columns.Add(colDescEscenario, tipoCadena)

        Dim pos As Integer = 0
        For Each rowCategoria As DsEstudioCategoria.TblEstudioCategoriaRow _
        In dsEstudioCategoria.TblEstudioCategoria

            ' Category columns follow the order of the category rows, and cell decoration relies
            ' on that order when it maps a cell back to its category.
            table.Columns.Add(rowCategoria.idCategoriaRiesgo & " " & rowCategoria.descripcionCategoria, tipoCadena)

        Next

        Dim vrow As DataRow

        For Each rowEscenario As DsEstudioEscenario.TblEstudioEscenarioRow _
                In dsEstudioEscenario.TblEstudioEscenario

            vrow = table.NewRow()

            vrow("idEstudioEscenario") = rowEscenario.idEstudioEscenario

            vrow(colCE) = rowEscenario.idEscenario
            vrow(colDescEscenario) = rowEscenario.descripcionEscenario
            table.Rows.Add(vrow)

        Next
        gvMatriz.DataSource = table
        gvMatriz.DataBind()

        ''Quitar Columnas
        If gvMatriz.HeaderRow IsNot Nothing Then
            ' The id cell is hidden but still rendered into the row, and its Text is read below as
            ' idEstudioEscenario.
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
        End If

        For Each rowGridView As GridViewRow In gvMatriz.Rows
            If rowGridView.RowType = DataControlRowType.DataRow Then
                rowGridView.Cells(0).Visible = False
                rowGridView.Cells(1).Font.Bold = True
                rowGridView.Cells(2).Font.Bold = True
                ''Agregar Linkbutton a la grilla.
                Dim pos1 = 3
                Dim pos2 = 1
                ' The loop covers the category cells only. With 2 categories a row has 5 cells, so
                ' pos runs from 3 to 4.
                For pos = pos1 To rowGridView.Cells.Count - pos2
                    Dim cell As TableCell = rowGridView.Cells(pos)
                    Dim lbtn As New LinkButton()
                    lbtn.Text = String.Format(GetGlobalResourceObject("Idioma", "lnkDocumentarOcurrencia"))
                    cell.Controls.Add(lbtn)
                    cell.Width = 100
                    cell.Height = 60

                    Dim lblIdEstudioCategoria As New Label
                    ' Cell index minus the 3 leading columns gives the category row. For example,
                    ' cell 4 maps to category row 1.
                    lblIdEstudioCategoria.Text = dsEstudioCategoria.TblEstudioCategoria(pos - 3).idEstudioCategoria
                    lblIdEstudioCategoria.Visible = False
                    cell.Controls.Add(lblIdEstudioCategoria)


                    Dim dsEscenarioCategoria As DsEscenarioCategoria = sistemaGestionRiesgosEtapaTres.ConsultarAmenazasEnEscenarioAndCategoria(CInt(rowGridView.Cells(0).Text), CInt(lblIdEstudioCategoria.Text))

                    ' PostBackUrl sends the postback straight to the documentation page, with both
                    ' ids in the query string.
                    lbtn.PostBackUrl = "DocumentarOcurrenciaEscenarioCategoria.aspx?IdEstudioEscenario=" & _
                    rowGridView.Cells(0).Text & "&IdEstudioCategoria=" & lblIdEstudioCategoria.Text

                    ' A cell's link appears only when the service reports threats for the pair. A
                    ' pair record is created the first time such a cell is built.
                    If dsEscenarioCategoria.TblEscenarioCategoria.Count <> 0 Then
                        lbtn.Visible = True

                        'buscar si existe el escenarioCategoria que lo relaciona con estas categorias de riesgo

                        Dim dsEscenarioCategoriaByIdEst As New DsEscenarioCategoria

                        dsEscenarioCategoriaByIdEst = sistemaGestionRiesgosEtapaTres.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(CInt(rowGridView.Cells(0).Text), CInt(lblIdEstudioCategoria.Text))

                        If dsEscenarioCategoriaByIdEst.TblEscenarioCategoria.Count = 0 Then

                            '' crearlo

                            dsEscenarioCategoriaByIdEst.TblEscenarioCategoria.AddTblEscenarioCategoriaRow( _
                            dsEscenarioCategoriaByIdEst.TblEscenarioCategoria.NewTblEscenarioCategoriaRow())

                            ' The new row carries idEscenarioCategoria 0 together with the two ids
                            ' taken from this cell.
                            dsEscenarioCategoriaByIdEst.TblEscenarioCategoria(0).idEscenarioCategoria = 0
                            dsEscenarioCategoriaByIdEst.TblEscenarioCategoria(0).idEstudioEscenario = CInt(rowGridView.Cells(0).Text)
                            dsEscenarioCategoriaByIdEst.TblEscenarioCategoria(0).idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)


                            sistemaGestionRiesgosEtapaTres.GuardarEscenarioCategoria(dsEscenarioCategoriaByIdEst)
                        End If
                    Else
                        ' When there are no threats, the link is hidden and any stored pair record
                        ' is deleted, so stale relations disappear on each rebuild.
                        lbtn.Visible = False

                        Dim dsEscenarioCategoriaByIdEst As New DsEscenarioCategoria

                        dsEscenarioCategoriaByIdEst = sistemaGestionRiesgosEtapaTres.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(CInt(rowGridView.Cells(0).Text), CInt(lblIdEstudioCategoria.Text))


                        If dsEscenarioCategoriaByIdEst.TblEscenarioCategoria.Count <> 0 Then

                            ''Eliminarlo

                            sistemaGestionRiesgosEtapaTres.EliminarEscenarioCategoria(dsEscenarioCategoriaByIdEst.TblEscenarioCategoria(0).idEscenarioCategoria)

                        End If

                    End If
                Next
                pos = 3
            End If

        Next

    End Sub

    ''' <summary>
    ''' Lets the stage-three service recalculate matrix states for the study. It does so only when
    ''' the session profile is not 6 and the study is unfinished.
    ''' </summary>
    Private Sub ManejarEstadosMatrizEscenariosCategorias(ByVal idEstudio As Integer)

        Dim sistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim perfiUsuario As Sesion = Session.Item(WebCambios.DATOS_SESION)

        'EL usuario consultor solo puede visualizar la información pero no realizar ningún cambio dentro del sistema.

        If Not perfiUsuario.IdPerfil = 6 And actualizarEstado Then
            sistemaGestionRiesgosEtapaTres.ManejarEstadosMatrizEscenariosCategorias(idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' Shows the study and company names and records in actualizarEstado whether the study is still
    ''' open. The code reads row 0 directly, so an empty result throws.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim dsEstudio As DsEstudio
        Dim logicaSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = logicaSistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        If Not dsEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The fields used here were restored from the labels in Page_Load, which runs before this
        ' handler.
        Response.Redirect("ElaborarMapaDeRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionEscenariosCategoriasRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)


    End Sub

#Region "Actualizar las Relaciones Escenario Categoria"
    ''' <summary>
    ''' Deletes the stored scenario–category record for every pair that has no threats. It uses the
    ''' stage-two queries, so it also covers pairs that the matrix does not show. It never creates
    ''' records; only CrearMatriz does that.
    ''' </summary>
    Private Sub ActualizarRelacionesEscenarioCategoria(ByVal idEstudio)

        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = _
                    LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' Scenarios and categories come from the stage-two service, not the stage-three filtered
        ' queries used to build the grid.
        Dim dsEstudioCategoria As DsEstudioCategoria = _
                            sistemaGestionRiesgosEtapaDos.ConsultarCategoriasCriticasPorEstudio(idEstudio)

        Dim dsEstudioEscenario As DsEstudioEscenario = _
                sistemaGestionRiesgosEtapaDos.ConsultarEscenariosPorIdEstudio(idEstudio)

        Dim sistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim dsEscenarioCategoria As DsEscenarioCategoria

        For Each rowEstudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario.Rows

            For Each rowEstudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria.Rows


                dsEscenarioCategoria = sistemaGestionRiesgosEtapaTres.ConsultarAmenazasEnEscenarioAndCategoria(rowEstudioEscenario.idEstudioEscenario, rowEstudioCategoria.idEstudioCategoria)

                ' A pair is deleted only if it has no threats and a stored record exists; the
                ' first matching record is removed.
                If dsEscenarioCategoria.TblEscenarioCategoria.Count = 0 Then

                    'buscar si existe el escenarioCategoria que lo relaciona con estas categorias de riesgo

                    Dim dsEscenarioCategoriaByIdEst As New DsEscenarioCategoria

                    dsEscenarioCategoriaByIdEst = sistemaGestionRiesgosEtapaTres.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(rowEstudioEscenario.idEstudioEscenario, rowEstudioCategoria.idEstudioCategoria)

                    If dsEscenarioCategoriaByIdEst.TblEscenarioCategoria.Count <> 0 Then

                        'Eliminarlo

                        sistemaGestionRiesgosEtapaTres.EliminarEscenarioCategoria(dsEscenarioCategoriaByIdEst.TblEscenarioCategoria(0).idEscenarioCategoria)

                    End If

                End If

            Next

        Next

    End Sub
#End Region

End Class
