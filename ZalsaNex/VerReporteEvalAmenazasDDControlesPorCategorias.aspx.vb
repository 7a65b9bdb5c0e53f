Imports System.Drawing
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio


Public Class VerReporteEvalAmenazasDDControlesPorCategorias
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioCategoria As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ObtenerIdEmpresaPorIdEstudio(idEstudio)
                LlenarDatosCategorias()
            End If
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio


        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        habilitarControles()
    End Sub

    Public Function habilitarControles()
        Dim sesionUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If sesionUsuario.IdPerfil = Perfil.Consultor_Externo Then
            'Se quita la posibilidad de modificar controles en la vista
            ControlesExcluidosReadOnly.Add(drpCategorias)
        End If
        Return ControlesExcluidosReadOnly

    End Function

    Private Sub LlenarDatosCategorias()
        Dim sgrNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsCategoria As DsEstudioCategoria

        dsCategoria = sgrNegocio.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(idEstudio)
        drpCategorias.DataSource = dsCategoria
        drpCategorias.DataTextField = dsCategoria.TblEstudioCategoria.identificadorDescripcionColumn.ColumnName
        drpCategorias.DataValueField = dsCategoria.TblEstudioCategoria.idEstudioCategoriaColumn.ColumnName
        drpCategorias.DataBind()


        'Se llenan los datos de las Amenazas asociadas a la categoria seleccionada y el semaforo asociado al nivel de riesgo 
        'de las amenazas
        MostrarDatosAmenazas()
        MostrarSemaforo()
        tblReporte.Visible = True

    End Sub

    Protected Sub drpCategorias_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpCategorias.SelectedIndexChanged
        idEstudioCategoria = drpCategorias.SelectedValue
        MostrarDatosAmenazas()
        'Se llenan los datos de las Amenazas asociadas a la categoria seleccionada y el semaforo asociado al nivel de riesgo 
        'de las amenazas
        MostrarSemaforo()
        tblReporte.Visible = True
    End Sub

    Private Sub MostrarDatosAmenazas()
        If drpCategorias.SelectedValue <> "" Then idEstudioCategoria = CInt(drpCategorias.SelectedValue)
        Dim sgrNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAmenazasCategoria As DsEstudioAmenaza
        'Se mostrará en el DataGrid la lista de amenazas asociadas a la categoria que se selecciono en el Dropdown
        dsAmenazasCategoria = sgrNegocio.ConsultarEvaluacionDCAmenazasPorCategoria(idEstudioCategoria)
        gvListaAmenaza.DataSource = dsAmenazasCategoria
        gvListaAmenaza.DataBind()
    End Sub

    Private Sub MostrarSemaforo()
        Dim cadenaAmenazas As String
        Dim configuracionNegocio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim objCriticidad As DsCriticidad
        Dim dsImpactos As DsImpacto
        Dim dsProbabilidades As DsProbabilidad
        Dim objAmenaza As DsAmenaza
        Dim sgrNegocio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim sgrNegocio4 As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        'Se mostrara el semaforo (GridView) con los datos de las probabilidades e impactos obtenidos de la BD
        dsProbabilidades = configuracionNegocio.ConsultarProbabilidad(idEmpresa)
        dsImpactos = configuracionNegocio.ConsultarImpacto(idEmpresa)

        Dim tabla As New DataTable
        Dim tipndice As Type = Type.GetType("System.Int32")
        Dim tipoString As Type = Type.GetType("System.String")
        Dim objTextBox As TextBox
        Dim valorLblCabeceraIdioma As String = String.Format(GetGlobalResourceObject("Idioma", "lblValor"))
        tabla.Columns.Add("idProbabilidad", tipndice)
        tabla.Columns.Add(valorLblCabeceraIdioma, tipndice)
        Dim columnas As Integer = 0

        For Each impacto As DsImpacto.TblImpactoRow In dsImpactos.TblImpacto
            tabla.Columns.Add(impacto.valorImpacto, tipoString)
        Next
        Dim filaNueva As DataRow
        For Each probabilidad As DsProbabilidad.tblProbabilidadRow In dsProbabilidades.tblProbabilidad
            filaNueva = tabla.NewRow
            filaNueva("idProbabilidad") = probabilidad.idProbabilidad
            filaNueva(valorLblCabeceraIdioma) = probabilidad.valorProbabilidad
            tabla.Rows.Add(filaNueva)
        Next

        gvSemaforo.DataSource = tabla
        gvSemaforo.DataBind()
        gvSemaforo.HeaderRow.Cells(0).Visible = True
        'Se esconde la columna idProbabilidad
        gvSemaforo.HeaderRow.Cells(0).Visible = False
        'Los datos de las celdas se ponen en TextBox no editables y se les formatea color y tamaño de letra 
        Dim objTableCell As TableCell
        Dim fila As GridViewRow
        Dim objLblimpacto As Label
        Dim objLblidImpacto As Label
        Dim colorNivelGR As String

        For Each fila In gvSemaforo.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                'Se esconde la primera columna que muestra el idProbabilidad
                fila.Cells(0).Visible = False
                'Se pone en negrilla la columna Probabilidad
                fila.Cells(1).Font.Bold = True
                'se visualizaran en un textbox las amenazas (en el rojo corresponde al id de la amenaza) correspondientes  a cada riesgo
                For columnas = 2 To fila.Cells.Count - 1
                    'obtener los datos del objeto celda
                    objTableCell = fila.Cells(columnas)
                    'Difinir Textbox
                    objTextBox = New TextBox()
                    objTextBox.Width = 100
                    objTextBox.Height = 80
                    objTextBox.TextMode = TextBoxMode.MultiLine
                    objTableCell.Controls.Add(objTextBox)

                    'Se ponen los datos de la probailidad e impacto en la celda del GridView que corresponden al DataType nvarchar
                    'en el DataBase y por eso no aperecieron en los datos traidos de la BD 

                    'Label para el impacto
                    objLblimpacto = New Label()
                    objLblimpacto.Text = dsImpactos.TblImpacto(columnas - 2).idImpacto
                    objLblimpacto.Visible = False
                    objTableCell.Controls.Add(objLblimpacto)

                    objLblidImpacto = New Label()
                    objLblidImpacto.Text = dsImpactos.TblImpacto(columnas - 2).valorImpacto
                    objLblidImpacto.Visible = False
                    objTableCell.Controls.Add(objLblidImpacto)

                    'Se colorea cada casilla segun la convergencia del impacto y la probablilidad 
                    objCriticidad = sgrNegocio.ObtenerColorSemaforoRiesgoInherente(CInt(fila.Cells(1).Text), CInt(objLblidImpacto.Text), idEmpresa)
                    colorNivelGR = objCriticidad.TblCriticidad(0).colorNivel

                    If colorNivelGR = "rojo" Then
                        objTextBox.BackColor = Drawing.Color.Red
                    ElseIf colorNivelGR = "naranja" Then
                        objTextBox.BackColor = Drawing.Color.Orange
                    ElseIf colorNivelGR = "amarillo" Then
                        objTextBox.BackColor = Drawing.Color.Yellow
                    ElseIf colorNivelGR = "verde" Then
                        objTextBox.BackColor = Drawing.Color.Green
                        objTextBox.ForeColor = Drawing.Color.White
                    End If

                    'Se listan en la casilla los ids de las amenazas de la categoria que caen en ella
                    objAmenaza = sgrNegocio4.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(idEstudioCategoria, CInt(fila.Cells(1).Text), CInt(objLblidImpacto.Text))
                    cadenaAmenazas = ""
                    For Each amenaza As DsAmenaza.TblAmenazaRow In objAmenaza.TblAmenaza
                        cadenaAmenazas = cadenaAmenazas & vbCrLf & amenaza.idAmenaza
                    Next
                    objTextBox.Text = cadenaAmenazas
                    objTextBox.ReadOnly = True
                    objTextBox.Font.Size = 12

                Next
                columnas = 2

            End If
        Next

    End Sub

    
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("EvaluarAmenazasDespuesDeControles.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    'para poner colorear las celdas del grid 

    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColorDC As Label = CType(e.Row.FindControl("lblColorDC"), Label)

            Select Case lblColorDC.Text
                Case "rojo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Yellow
                Case "verde"
                    e.Row.Cells(6).BackColor = Drawing.Color.LightGreen
                    e.Row.Cells(6).ForeColor = Drawing.Color.White
                Case "naranja"
                    e.Row.Cells(6).BackColor = Drawing.Color.Orange
            End Select

        End If

    End Sub

    
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        If drpCategorias.SelectedValue <> "" Then idEstudioCategoria = CInt(drpCategorias.SelectedValue)
        Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioCategoria=" & idEstudioCategoria)
    End Sub

    Private Function ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Integer

        Dim sgrNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudioCargado As DsEstudio
        dsEstudioCargado = sgrNegocio.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudioCargado.TblEstudio(0).idEmpresa

        lblNombreEmpresa.Text = dsEstudioCargado.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudioCargado.TblEstudio(0).nombreEstudio

        Return lblIdEmpresa.Text

    End Function

End Class
