Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows one study as a grid with one row per area and one column per critical risk category, where
''' each cell lists the threat ids found for that area and category, next to a list of threats whose
''' detail appears when one is checked. On first load the IdEstudio query value drives these steps
''' in order: load the company and study names, build the matrix, bind the threat list and possibly
''' update the study's state. The ids are stored in labels so that each later request can read them
''' back and rebuild the matrix, because its cell controls are created in code on every request. The
''' buttons redirect to the previous page or to a report, passing the company and study ids.
''' </summary>
Public Class VerMatrizAreasVsRiesgos
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on each request, and Page_Load refills the two ids from the
    ''' labels before any click handler reads them.
    ''' </summary>
    Dim idEmpresa, idEstudio, idAmenaza As Integer
    ''' <summary>
    ''' Set only by obtenerNombreEmpresaAndEstudio when the study is not finished, so that call must
    ''' come before ManejarEstadosVerMatrizAmenazasAreasCategorias.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If (Not IsPostBack) Then
            'Si existe la llave IdEstudio las llenamos con los datos que correspondan
            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = CInt(Request("IdEstudio"))
                'Cargar la empresa y estudio 
                obtenerNombreEmpresaAndEstudio(idEstudio)
                CrearMatriz(idEstudio)
                LlenarDatosAmenazas(idEstudio)
                ManejarEstadosVerMatrizAmenazasAreasCategorias(idEstudio)
            End If

            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' When no query value is present, 0 is stored here, so the CInt calls below still
            ' succeed.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
            ' The matrix is rebuilt on every request, postbacks included, so that its dynamically
            ' added text boxes and labels exist again.
            CrearMatriz(idEstudio)
        End If

        habilitarControles()
    End Sub
    '---------------Manejo de permisos para operaciones sólo de lectura---------------
    Public Function habilitarControles()
        Dim datosSesion As Sesion
        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Only profile 6 adds the report list and the threat grid to ControlesExcluidosReadOnly,
        ' and that collection is what the function returns.
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(gvListaAmenaza)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    Private Sub CrearMatriz(ByVal idEstudio As Integer)
        Dim detalleEncontrado As String

        Dim columna As TableCell
        Dim IEtapaDos As ISistemaGestionRiesgosEtapaDos = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim IEtapaTres As ISistemaGestionRiesgosEtapaTres = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        Dim categorias As DsEstudioCategoria
        categorias = IEtapaTres.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)

        Dim areas As DsEstudioArea
        areas = IEtapaTres.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        Dim dt As DataTable = New DataTable
        Dim intType As Type = Type.GetType("System.Int32")
        Dim stringType As Type = Type.GetType("System.String")

        ' The area headers are one space and two spaces, which keeps the two column names distinct
        ' while their headers show blank.
        Dim encabezadoAreas As String = " "
        Dim encabezadoAmenazas As String = "  "

        ' Column 0 holds idEstudioArea, is hidden below, and is read back as cell text for the
        ' per-cell query.
        dt.Columns.Add("idEstudioArea", intType)

        dt.Columns.Add(encabezadoAreas, intType)
        dt.Columns.Add(encabezadoAmenazas, stringType)

        Dim id As Integer = 0


        For Each rowCategorias As DsEstudioCategoria.TblEstudioCategoriaRow In categorias.TblEstudioCategoria
            ' Each column name is the category id, a space, then the description; if two
            ' categories gave the same name, Columns.Add would throw.
            dt.Columns.Add(rowCategorias.idCategoriaRiesgo & " " & rowCategorias.descripcionCategoria, stringType)
        Next


        Dim row As System.Data.DataRow
        For Each rowArea As DsEstudioArea.TblEstudioAreaRow In areas.TblEstudioArea
            row = dt.NewRow()
            row("idEstudioArea") = rowArea.idEstudioArea
            row(encabezadoAreas) = rowArea.idArea
            row(encabezadoAmenazas) = rowArea.nombreArea
            dt.Rows.Add(row)
        Next

        gvMatriz.DataSource = dt
        gvMatriz.DataBind()
        ' HeaderRow is Nothing when there are no areas, so the header cells are only adjusted when
        ' rows exist.
        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
        End If

        For Each filaGrid As GridViewRow In gvMatriz.Rows

            If filaGrid.RowType = DataControlRowType.DataRow Then
                filaGrid.Cells(0).Visible = False
                filaGrid.Cells(1).Font.Bold = True
                filaGrid.Cells(2).Font.Bold = True

                ' Cells from index 3 onward match the category rows in order. For example, cell 3
                ' maps to category 0 and cell 5 maps to category 2.
                For id = 3 To filaGrid.Cells.Count - 1
                    columna = filaGrid.Cells(id)
                    Dim cuadroTexto As TextBox = New TextBox
                    cuadroTexto.Width = 100
                    cuadroTexto.Height = 60
                    cuadroTexto.TextMode = TextBoxMode.MultiLine
                    columna.Controls.Add(cuadroTexto)
                    Dim lblidEstudioCategoria As New Label
                    lblidEstudioCategoria.Text = categorias.TblEstudioCategoria(id - 3).idEstudioCategoria
                    lblidEstudioCategoria.Visible = False
                    columna.Controls.Add(lblidEstudioCategoria)
                    ' One service call is made per cell, so 4 areas and 3 categories give 12
                    ' calls.
                    Dim dsAmenazas As DsAreaCategoria = IEtapaTres.ConsultarAmenazasEnAreaAndCategoria(CInt(filaGrid.Cells(0).Text), CInt(lblidEstudioCategoria.Text))
                    detalleEncontrado = ""

                    For Each rowEstudioArea As DsAreaCategoria.TblAreaCategoriaRow In dsAmenazas.TblAreaCategoria
                        ' Each id is preceded by a newline, so ids 7 and 9 give the text newline,
                        ' 7, newline, 9.
                        detalleEncontrado = detalleEncontrado & vbNewLine & rowEstudioArea.idAmenaza
                    Next
                    cuadroTexto.Text = detalleEncontrado


                    cuadroTexto.ReadOnly = True
                    cuadroTexto.Font.Size = 12

                Next
                id = 3
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called only on first load.
    ''' </summary>
    Private Sub LlenarDatosAmenazas(ByVal idEstudio As Integer)
        Dim IEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsAmenazas As DsEstudioAmenaza
        dsAmenazas = IEtapaCuatro.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)

        gvListaAmenaza.DataSource = dsAmenazas
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Only checking a box does anything; unchecking leaves the description as it is.
    ''' </summary>
    Protected Sub chkSeleccionarAmenaza_CheckedChanged(sender As Object, e As EventArgs)
        Dim comboSender As CheckBox = CType(sender, CheckBox)

        If (comboSender.Checked) Then
            ' The checkbox's naming container is its grid row, and that row holds the lblIdAmenaza
            ' label.
            Dim fila As GridViewRow = comboSender.NamingContainer
            Dim lblIdAmenaza As Label = fila.FindControl("lblIdAmenaza")
            Dim IConfigura As IConfiguracionElementoSGR = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

            lblIdAmenaza.Visible = False
            idAmenaza = CInt(lblIdAmenaza.Text)

            Dim amenaza As DsAmenaza
            amenaza = IConfigura.CargarAmenaza(idAmenaza)

            ' The text is the localized "lblAmenaza" resource, a space, the id, a colon, a new
            ' line, then the detail from the first row of the loaded threat; an empty result would
            ' fail at index 0.
            txtDescripcionAmenaza.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblAmenaza"), String)) & " " & lblIdAmenaza.Text & ":" & ControlChars.NewLine & amenaza.TblAmenaza(0).detalleAmenaza

            txtDescripcionAmenaza.Focus()
        End If

    End Sub

    Private Sub ManejarEstadosVerMatrizAmenazasAreasCategorias(ByVal idEstudio As Integer)
        Dim IEtapaTres As ISistemaGestionRiesgosEtapaTres = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        Dim datosSesion As Sesion
        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' The state update runs only when both conditions hold: the profile is not 6 and the study
        ' was found unfinished.
        If ((Not datosSesion.IdPerfil = 6) And (actualizarEstado)) Then
            IEtapaTres.ManejarEstadosVerMatrizAmenazasAreasCategorias(idEstudio)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim IEtapaUno As ISistemaGestionRiesgosEtapaUno = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio

        estudio = IEtapaUno.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = estudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = estudio.TblEstudio(0).nombreEmpresa

        ' terminado decides whether the page may trigger a state update for this study.
        If (Not estudio.TblEstudio(0).terminado) Then
            actualizarEstado = True
        End If

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The ids come from the fields that Page_Load restored from the labels, since Load runs
        ' before click events.
        Response.Redirect("LocalizarAmenazasEnMatrices.aspx" + "?IdEmpresa=" + CType(idEmpresa, String) + "&IdEstudio=" + CType(idEstudio, String))
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim reporteSeleccionado As String = drpReportes.SelectedValue

        ' Value "1" goes to the areas and categories localization report, "2" goes to the threats,
        ' risks and dependencies report, and any other value stays on the page.
        If reporteSeleccionado = CStr(1) Then
            Response.Redirect("../Reportes/Etapa3/ReporteLocalizacionAmenazasAreasCategorias.aspx" + "?IdEmpresa=" + CType(idEmpresa, String) + "&IdEstudio=" + CType(idEstudio, String))
        ElseIf reporteSeleccionado = CStr(2) Then
            Response.Redirect("../Reportes/Etapa3/ReporteAmenazasRiesgosDependencias.aspx" + "?IdEmpresa=" + CType(idEmpresa, String) + "&IdEstudio=" + CType(idEstudio, String))
        End If

    End Sub


End Class
