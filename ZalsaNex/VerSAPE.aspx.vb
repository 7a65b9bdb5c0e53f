Imports System.Web.UI.WebControls
Imports Com.Alvozo.Web
Imports Com.Alvozo.LogicaNegocio

Public Class VerSAPE
    Inherits BasePage

    ''' <summary>
    ''' Per-request copies of the company and study ids; they are lost between requests, so
    ''' Page_Load rebuilds them on every request from the query string (first load) or from the
    ''' hidden-id labels (postbacks).
    ''' </summary>
    Public idEmpresa As Integer
    Public idEstudio As Integer
    Public idEstudioCategoria As Integer
    ''' <summary>
    ''' Passed to the threat query in MostrarAmenazas; it is the negation of the study's terminado
    ''' flag and survives postbacks only through ViewState.
    ''' </summary>
    Public actualizarEstado As Boolean
#Region " Controles del Formulario "

    Protected WithEvents lblIdEmpresa As Label
    Protected WithEvents lblIdEstudio As Label
    Protected WithEvents lblRuta As Label
    Protected WithEvents lblEmpresa As Label
    Protected WithEvents lblNombreEmpresa As Label
    Protected WithEvents lblEstudio As Label
    Protected WithEvents lblNombreEstudio As Label


    Protected WithEvents lblPaso As Label
    Protected WithEvents lblVerSAPE As Label

    '=============================================================================================
    '    CONTROLES DE MANEJO DE ERRORES
    '=============================================================================================

    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio


    Protected WithEvents lblSeleccionUnaCategoria As System.Web.UI.WebControls.Label
    Protected WithEvents drpCategorias As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblAmenaza As System.Web.UI.WebControls.Label
    Protected WithEvents gvListaAmenaza As System.Web.UI.WebControls.GridView
    Protected WithEvents lblPE As System.Web.UI.WebControls.Label
    Protected WithEvents lblRAC As System.Web.UI.WebControls.Label
    Protected WithEvents gvSemaforo As System.Web.UI.WebControls.GridView
    Protected WithEvents drpReportes As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnReporte As System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As System.Web.UI.WebControls.Button

#End Region

#Region "Eventos"

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ucErroresLN.Visible = False

        ' Restored before anything else so that a category change on postback queries threats with
        ' the same flag that obtenerNombreEmpresaAndEstudio set on the first load.
        If IsPostBack Then
            actualizarEstado = CBool(ViewState("actualizarEstado"))
        End If

        If Not IsPostBack Then

            ' CType on a non-numeric query value throws; a missing IdEmpresa leaves the field at
            ' 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)
                ' The study must be loaded before the categories, because it sets
                ' actualizarEstado, which LlenarDatosCategorias passes on through MostrarAmenazas.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                Me.LlenarDatosCategorias(idEstudio)
            End If

            ' The labels keep the ids across postbacks. A missing parameter is stored as "0", so
            ' on later requests the labels are never empty.
            Me.lblIdEmpresa.Text = idEmpresa
            Me.lblIdEstudio.Text = idEstudio

        End If

        ' Runs on every request, so event handlers such as btnVolver_Click and MostrarSemaforo see
        ' the ids even on postbacks where the query string was not read.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If
        habilitarControles()
    End Sub

    ''' <summary>
    ''' Builds on the BasePage collection ControlesExcluidosReadOnly and returns it. For profile 6
    ''' both dropdowns are added, so a user with that profile can still change category and pick a
    ''' report.
    ''' </summary>
    Public Function habilitarControles()
        Dim sesionActual As Sesion
        sesionActual = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If sesionActual.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpCategorias)
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If
        Return ControlesExcluidosReadOnly

    End Function

#End Region

#Region "Funcionalidad de Carga de Datos a la interfaz grafica"

    ''' <summary>
    ''' Fills the category list and then draws both grids. Once items are bound, the first category
    ''' becomes the selected value, so MostrarAmenazas has a category without user action; with no
    ''' rows the grids fall to the empty case.
    ''' </summary>
    Private Sub LlenarDatosCategorias(ByVal idEstudio As Integer)

        Dim sgrEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEstudioCategoria = sgrEtapaCuatro.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(idEstudio)

        drpCategorias.DataSource = ds
        drpCategorias.DataTextField = ds.TblEstudioCategoria.identificadorDescripcionColumn.ColumnName
        drpCategorias.DataValueField = ds.TblEstudioCategoria.idEstudioCategoriaColumn.ColumnName
        drpCategorias.DataBind()
        ' Order matters: MostrarAmenazas sets idEstudioCategoria, which MostrarSemaforo passes to
        ' the per-cell threat query.
        MostrarAmenazas()
        MostrarSemaforo()

    End Sub

    ''' <summary>
    ''' Reads the selected category, then binds the threat grid grouped by risk category.
    ''' </summary>
    Private Sub MostrarAmenazas()

        Dim sgrEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 always queries with the flag False; for any other profile the flag keeps the
        ' value restored from ViewState.
        If sesionActual.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If

        ' No categories means no selection, so idEstudioCategoria becomes 0 and the grid is
        ' hidden. MostrarSemaforo still runs afterwards and queries its cells with category 0.
        If drpCategorias.SelectedValue = "" Then
            idEstudioCategoria = 0
            gvListaAmenaza.Visible = False
            Exit Sub
        End If
        idEstudioCategoria = CType(drpCategorias.SelectedValue, Integer)
        Dim dsEstudioAmenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza = sgrEtapaCuatro.ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(idEstudioCategoria, actualizarEstado)
        gvListaAmenaza.DataSource = dsEstudioAmenaza
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True

    End Sub

    ''' <summary>
    ''' Uses the ids that Page_Load restored from the labels, because the fields themselves do not
    ''' survive the postback.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
    End Sub

    ''' <summary>
    ''' Colours two cells of each data row from the colour names held in the template labels
    ''' lblColorRI and lblColorRR.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblRI As Label = e.Row.FindControl("lblColorRI")
            Dim lblRR As Label = e.Row.FindControl("lblColorRR")

            ' Cell 4 takes the lblColorRI colour. A text other than the four listed names leaves
            ' the cell's default colours.
            Select Case lblRI.Text
                Case "rojo"
                    e.Row.Cells(4).BackColor = Drawing.Color.Red
                    e.Row.Cells(4).ForeColor = Drawing.Color.Black
                Case "amarillo"
                    e.Row.Cells(4).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(4).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(4).BackColor = Drawing.Color.Orange
                    e.Row.Cells(4).ForeColor = Drawing.Color.Black
                Case "verde"
                    e.Row.Cells(4).BackColor = Drawing.Color.Green
                    e.Row.Cells(4).ForeColor = Drawing.Color.White
            End Select

            ' Cell 9 is coloured the same way from lblColorRR.
            Select Case lblRR.Text
                Case "rojo"
                    e.Row.Cells(9).BackColor = Drawing.Color.Red
                    e.Row.Cells(9).ForeColor = Drawing.Color.Black
                Case "amarillo"
                    e.Row.Cells(9).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(9).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(9).BackColor = Drawing.Color.Orange
                    e.Row.Cells(9).ForeColor = Drawing.Color.Black
                Case "verde"
                    e.Row.Cells(9).BackColor = Drawing.Color.Green
                    e.Row.Cells(9).ForeColor = Drawing.Color.White
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Builds a matrix with one row per inherent-risk value and one column per protection value,
    ''' binds it, then fills each cell with a coloured read-only box listing the threat ids found
    ''' for that cell in the current category.
    ''' </summary>
    Private Sub MostrarSemaforo()
        lblPE.Visible = True
        lblRAC.Visible = True
        Dim dsRiesgo As Com.Alvozo.LogicaNegocio.DsRiesgoInherente
        Dim dsPyrr As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo
        Dim configuracionElementosSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim sgrEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        dsRiesgo = configuracionElementosSGR.ConsultarRiesgoInherente(idEmpresa)
        dsPyrr = configuracionElementosSGR.CargarParametrosPeyRr(idEmpresa)

        Dim dtSemaforo As New DataTable
        Dim tipoCQ As System.Type = System.Type.GetType("System.Int32")
        Dim tipoSQ As System.Type = System.Type.GetType("System.String")
        Dim txt As TextBox

        ' The localized text becomes both the header and the key of the value column. DataTable
        ' column names must be unique, so if it matches "idRiesgo" or a protection value,
        ' Columns.Add throws.
        Dim Mesagge4 As String = String.Format(GetGlobalResourceObject("Idioma", "lblValor"))


        ' Column 0 holds the hidden risk id and column 1 the risk value. Protection columns
        ' therefore start at index 2, which the cell loop below relies on.
        dtSemaforo.Columns.Add("idRiesgo", tipoCQ)
        dtSemaforo.Columns.Add(Mesagge4, tipoCQ)
        Dim dtRow As DataRow

        Dim i As Integer = 0

        ' Each protection row adds a column named by its valorProteccion. A repeated value makes
        ' Columns.Add throw.
        For Each dr As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow In dsPyrr.TblProtExistenteRiesgoResidual
            dtSemaforo.Columns.Add(dr.valorProteccion, tipoSQ)
        Next

        ' Only the two leading columns are filled; the protection cells stay empty and receive
        ' controls after binding.
        For Each dr As Com.Alvozo.LogicaNegocio.DsRiesgoInherente.TblRiesgoInherenteRow In dsRiesgo.TblRiesgoInherente
            dtRow = dtSemaforo.NewRow
            dtRow("idRiesgo") = dr.idRiesgo
            dtRow(Mesagge4) = dr.valorRiesgoInherente
            dtSemaforo.Rows.Add(dtRow)
        Next

        gvSemaforo.DataSource = dtSemaforo
        gvSemaforo.DataBind()
        gvSemaforo.HeaderRow.Cells(0).Visible = True

        Dim confEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = confEmpresa.ObtenerNombreMetodoPorEmpresa(idEmpresa)
        Dim daoSemaforo As New Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo
        ' The colour table belongs to the method of the company's first row and is matched cell by
        ' cell below through ejeX and ejeY.
        Dim dss As DataSet = daoSemaforo.ConsultarSemaforo(dsEmpresa.tblEmpresa(0).idMetodo, 0, 0)
        Dim color As Object
        Dim drs() As DataRow
        Dim dataGridItem As GridViewRow
        Dim dataGridCell As TableCell
        Dim lblIdRiesgo, lblvalorProteccion As Label
        Dim amenazas As String
        For Each dataGridItem In gvSemaforo.Rows
            If dataGridItem.RowType = DataControlRowType.DataRow Then
                ' The id column is hidden in data rows, and the risk value in cell 1 is shown bold
                ' as the row label.
                dataGridItem.Cells(0).Visible = False
                dataGridItem.Cells(1).Font.Bold = True
                ' Cell i shows protection row i - 2. Example: cell 2 is protection row 0.
                For i = 2 To dataGridItem.Cells.Count - 1
                    dataGridCell = dataGridItem.Cells(i)

                    txt = New TextBox
                    txt.Width = New Unit(100)
                    txt.Height = New Unit(80)
                    txt.TextMode = TextBoxMode.MultiLine

                    dataGridCell.Controls.Add(txt)

                    lblIdRiesgo = New Label
                    ' The protection id and value ride along in hidden labels. The value is read
                    ' back a few lines later for the threat query.
                    lblIdRiesgo.Text = dsPyrr.TblProtExistenteRiesgoResidual(i - 2).idProteccion
                    lblIdRiesgo.Visible = False
                    dataGridCell.Controls.Add(lblIdRiesgo)


                    lblvalorProteccion = New Label
                    lblvalorProteccion.Text = dsPyrr.TblProtExistenteRiesgoResidual(i - 2).valorProteccion
                    lblvalorProteccion.Visible = False
                    dataGridCell.Controls.Add(lblvalorProteccion)


                    ' ejeX is i - 1 and ejeY is the row's risk value. Example: cell 2 in the row
                    ' with value 3 filters "ejeX=1 and ejeY=3". At least one match must exist, or
                    ' drs(0) throws.
                    drs = dss.Tables(0).Select("ejeX=" + (i - 1).ToString + " and ejeY=" + CType(dataGridItem.Cells(1), TableCell).Text)
                    color = drs(0).Item("color")

                    ' The colour is an Object compared by late binding; a name outside the four
                    ' listed leaves the textbox uncoloured.
                    If color = "rojo" Then
                        txt.BackColor = System.Drawing.Color.Red
                        txt.ForeColor = System.Drawing.Color.Black
                    ElseIf color = "amarillo" Then
                        txt.BackColor = System.Drawing.Color.Yellow
                        txt.ForeColor = System.Drawing.Color.Black
                    ElseIf color = "naranja" Then
                        txt.BackColor = System.Drawing.Color.Orange
                        txt.ForeColor = System.Drawing.Color.Black
                    ElseIf color = "verde" Then
                        txt.BackColor = System.Drawing.Color.Green
                        txt.ForeColor = System.Drawing.Color.White
                    End If

                    ' Traer las amenazas para el ejeX y el ejeY
                    Dim dsEstudiosAmenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza = sgrEtapaCuatro.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(idEstudioCategoria, CInt(dataGridItem.Cells(1).Text), CInt(lblvalorProteccion.Text))


                    ' Each threat id is preceded by a line break. Example: ids 4 and 7 give CrLf &
                    ' "4" & CrLf & "7", so the text starts with an empty line, and no threats
                    ' leave the box empty.
                    amenazas = ""
                    For Each dr As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudiosAmenaza.TblEstudioAmenaza
                        amenazas = amenazas & ControlChars.NewLine & dr.idAmenaza
                    Next
                    txt.Text = amenazas
                    txt.ReadOnly = True
                    txt.Font.Size = New FontUnit(12)


                Next
                i = 2

            End If

        Next

        ' Header texts shift one cell left into the footer, which lines them up with the visible
        ' data cells because cell 0 is hidden in data rows. Example: header [idRiesgo, Valor, P1,
        ' P2] becomes footer [Valor, P1, P2, hidden].
        For i = 1 To gvSemaforo.HeaderRow.Cells.Count - 1
            gvSemaforo.FooterRow.Cells(i - 1).Text = gvSemaforo.HeaderRow.Cells(i).Text
        Next
        ' After the loop i equals the header cell count, so this hides the last footer cell, which
        ' received no text; hiding the header leaves the titles only below the grid.
        gvSemaforo.FooterRow.Cells(i - 1).Visible = False
        gvSemaforo.HeaderRow.Visible = False
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Dim valor As String
        ' This local shadows the field and is read from the request again; a missing value
        ' converts to 0.
        Dim idEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        valor = drpReportes.SelectedValue
        ' The selected value is compared numerically with 2 to 5. Any other value leaves the page
        ' without redirecting.
        Select Case valor
            Case 2
                Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
            Case 3
                Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
            Case 4
                Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
            Case 5
                Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + idEstudio.ToString)
        End Select

    End Sub

    ''' <summary>
    ''' Redraws both grids for the new category; the ids and actualizarEstado were already restored
    ''' by Page_Load.
    ''' </summary>
    Protected Sub drpCategorias_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpCategorias.SelectedIndexChanged
        MostrarAmenazas()
        MostrarSemaforo()
    End Sub


    ''' <summary>
    ''' Shows the study and company names from the study's first row, which must exist. It also sets
    ''' and stores the update flag.
    ''' </summary>
    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim sgrEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = sgrEtapaUno.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        ' An unfinished study gives True, and ViewState carries the flag so postbacks can read it
        ' back in Page_Load.
        actualizarEstado = Not (dsEstudio.TblEstudio(0).terminado)
        ViewState("actualizarEstado") = actualizarEstado

    End Sub

#End Region

End Class
