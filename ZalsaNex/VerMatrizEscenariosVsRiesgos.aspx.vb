Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class VerMatrizEscenariosVsRiesgos
    Inherits BasePage
    ''' <summary>
    ''' Like the other id fields, this is reset on every request, so Page_Load copies it back from
    ''' the hidden label before any click handler reads it.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAmenaza As Integer
    ''' <summary>
    ''' Set only by obtenerNombreEmpresaAndEstudio when the study is not finished, so it must run
    ''' before ManejarEstadosVerMatrizAmenazasEscenariosCategorias in the same request.
    ''' </summary>
    Private actualizarEstado As Boolean
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False
        ' The study name, threat list and state update come from services only on the first load;
        ' later requests get their ids back from the labels below.
        If Not IsPostBack Then
            If Not IsNothing(Me.Request("IdEstudio")) Then
                idEstudio = Me.Request("IdEstudio")

                ' Se carga el estudio
                obtenerNombreEmpresaAndEstudio(idEstudio)
                CrearMatriz(idEstudio)
                LlenarDatosAmenazas(idEstudio)
                ManejarEstadosVerMatrizAmenazasEscenariosCategorias(idEstudio)

            End If
            If Not IsNothing(Me.Request("IdEmpresa")) Then
                idEmpresa = Me.Request("IdEmpresa")
            End If
            Me.lblIdEmpresa.Text = idEmpresa
            Me.lblIdEstudio.Text = idEstudio
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            ' The matrix is rebuilt on every request, postbacks included, because its text boxes
            ' and labels are added in code rather than declared in markup.
            idEstudio = lblIdEstudio.Text
            CrearMatriz(idEstudio)
        End If
        habilitarControles()
    End Sub

    Public Function habilitarControles()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' For profile 6 the report selector and the threat grid are added to the base page's
        ' read-only exclusion list; other profiles add nothing.
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(gvListaAmenaza)
        End If

        Return ControlesExcluidosReadOnly
    End Function
    ''' <summary>
    ''' Crea la matriz con los escenarios y las categorias de riesgo
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio</param>
    Private Sub CrearMatriz(ByVal idEstudio As Integer)

        ' Servidores servicio Web
        Dim servidorSGREtapaDos As ISistemaGestionRiesgosEtapaDos =
            DirectCast(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Dim servidorSGREtapaTres As ISistemaGestionRiesgosEtapaTres =
            DirectCast(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)

        Dim dsCategorias As DsEstudioCategoria =
             servidorSGREtapaTres.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)

        Dim dsEscenarios As DsEstudioEscenario =
            servidorSGREtapaTres.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        ' Se crea el DataTable que va a contener el origen de datos
        Dim tb As New DataTable
        Dim tipoEntero As Type = Type.GetType("System.Int32")
        Dim tipoCadena As Type = Type.GetType("System.String")
        ' One space and two spaces give the code and description columns distinct, unique names
        ' that show almost blank as headers.
        Dim cadenaVacia As String = " "
        Dim cadenaVacia2 As String = "  "
        tb.Columns.Add("idEstudioEscenario", tipoEntero)
        tb.Columns.Add(cadenaVacia, tipoEntero) ' Codigo del escenario
        tb.Columns.Add(cadenaVacia2, tipoCadena) ' Descripcion del escenario
        Dim j As Integer = 0

        ' Se llena el datatable con los id de las categorias
        Dim estudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow
        For Each estudioCategoria In dsCategorias.TblEstudioCategoria
            tb.Columns.Add(estudioCategoria.idCategoriaRiesgo & " " & estudioCategoria.descripcionCategoria, tipoCadena)
        Next
        Dim estudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow
        ' Se llena el datatable con los escenarios
        For Each estudioEscenario In dsEscenarios.TblEstudioEscenario
            Dim fila As DataRow = tb.NewRow()
            fila("idEstudioEscenario") = estudioEscenario.idEstudioEscenario
            fila(cadenaVacia) = estudioEscenario.idEscenario
            fila(cadenaVacia2) = estudioEscenario.descripcionEscenario
            tb.Rows.Add(fila)
        Next
        ' Se establece el origen de datos y se le hace bind al gridview
        gvMatriz.DataSource = tb
        gvMatriz.DataBind()

        ' Se oculta la primera columna
        If gvMatriz.HeaderRow IsNot Nothing Then
            ' The code assumes grid cells line up with the DataTable columns: cell 0 holds
            ' idEstudioEscenario, 1 the code, 2 the description, and 3 onward the categories.
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
        End If
        ' Se hace recorrido de la matriz y se muestran las amenazas de cada celda
        Dim fila2 As GridViewRow
        ' With 3 scenarios and 2 categories the table has 5 columns and 3 rows, so each row gets
        ' text boxes in cells 3 and 4.
        For Each fila2 In gvMatriz.Rows
            If fila2.RowType = DataControlRowType.DataRow Then
                fila2.Cells(0).Visible = False ' Se oculta la primera columna
                fila2.Cells(1).Font.Bold = True

                fila2.Cells(2).Font.Bold = True

                ' Se hace un ciclo para recorrer las demas celdas y se agregan
                ' los cuadros de texto con las amenazas de la matriz
                For j = 3 To fila2.Cells.Count - 1
                    Dim celda As TableCell = fila2.Cells(j)
                    Dim txtMatriz As New TextBox

                    txtMatriz.Width = 100
                    txtMatriz.Height = 60
                    txtMatriz.TextMode = TextBoxMode.MultiLine
                    celda.Controls.Add(txtMatriz)
                    Dim lblCategoria As New Label
                    ' Cell j maps to category row j - 3, so cell 3 is the first category; the
                    ' hidden label keeps that category id inside the cell.
                    lblCategoria.Text = dsCategorias.TblEstudioCategoria.Item(j - 3).idEstudioCategoria
                    lblCategoria.Visible = False
                    celda.Controls.Add(lblCategoria)
                    ' The hidden cell 0 still holds the scenario id as text. This makes one
                    ' service call per cell, so the count is scenarios times categories.
                    Dim ese As DsEscenarioCategoria = servidorSGREtapaTres.ConsultarAmenazasEnEscenarioAndCategoria(fila2.Cells(0).Text, lblCategoria.Text)
                    Dim codAmenaza As String = ""

                    Dim escenarioCategoria As DsEscenarioCategoria.TblEscenarioCategoriaRow
                    For Each escenarioCategoria In ese.TblEscenarioCategoria
                        ' Each code is preceded by a line break, so codes 4 and 9 give vbCrLf &
                        ' "4" & vbCrLf & "9"; a cell with no threats stays empty.
                        codAmenaza = codAmenaza & vbCrLf & escenarioCategoria.idAmenaza
                    Next
                    txtMatriz.Text = codAmenaza
                    txtMatriz.ReadOnly = True
                    txtMatriz.Font.Size = 12
                Next
                j = 3
            End If
        Next
    End Sub

    ''' <summary>
    ''' Llena el datasource con las amenazas que pasaron a la etapa 4, para permitirle al usuario que 
    ''' puede seleccionar una amenaza para hacer la descripcion de esa amenaza
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio</param>
    Private Sub LlenarDatosAmenazas(ByVal idEstudio As Integer)

        Dim servidorEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro =
            DirectCast(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)

        ' Se consultan las amenazas del estudio
        Dim estudioAmenaza As DsEstudioAmenaza = servidorEtapaCuatro.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)

        ' Se asigna el origen de datos y luego se hace bind
        gvListaAmenaza.DataSource = estudioAmenaza
        gvListaAmenaza.DataBind()

        ' This grid is bound only on the first load, so the threats a user can pick are the ones
        ' that passed to stage four at that point.
        gvListaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Muestra la descripcion de la amenaza seleccionada
    ''' </summary>
    Protected Sub chkSeleccionarAmenaza_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' Unchecking a box does nothing, so the description of the last checked threat stays
        ' visible.
        If chk.Checked Then
            Dim fila As GridViewRow
            ' The check box sits inside a grid row, and its naming container gives that row, whose
            ' hidden label holds the threat id.
            fila = DirectCast(chk.NamingContainer, GridViewRow)
            Dim lblIdamenaza As Label
            lblIdamenaza = DirectCast(fila.FindControl("lblIdAmenaza"), Label)
            Dim servidorConfiguracionElemento As Configuracion.IConfiguracionElementoSGR =
            DirectCast(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.ConfiguracionElementoSGR),
            Configuracion.IConfiguracionElementoSGR)

            lblIdamenaza.Visible = False

            idAmenaza = CInt(lblIdamenaza.Text)
            Dim dsAmenazaCargada As DsAmenaza = servidorConfiguracionElemento.CargarAmenaza(idAmenaza)

            ' The text is the localized "lblAmenaza" resource, a space, the threat id, a colon, a
            ' line break and the detail. The loaded data set must have at least one row.
            Me.txtDescripcionAmenaza.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAmenaza")) &
                " " & lblIdamenaza.Text & ":" & vbCrLf & dsAmenazaCargada.TblAmenaza(0).detalleAmenaza

            Me.txtDescripcionAmenaza.Focus()

        End If
    End Sub

    Private Sub ManejarEstadosVerMatrizAmenazasEscenariosCategorias(ByVal idEstudio As Integer)
        Dim servicioSGREtapaTres =
            DirectCast(LocalizadorServicios.ObtenerServicio(
            LocalizadorServicios.SistemaGestionRiesgosEtapaTres),
            ISistemaGestionRiesgosEtapaTres)

        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' The service is called only when the profile is not 6 and the study is still open.
        If Not datosSesion.IdPerfil = 6 And actualizarEstado = True Then
            servicioSGREtapaTres.ManejarEstadosVerMatrizAmenazasEscenariosCategorias(
                idEstudio)

        End If
    End Sub

    Private Sub obtenerNombreEmpresaAndEstudio(idEstudio As Integer)

        Dim servidorSGREtapaUno =
           DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno),
           ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudioCargado As DsEstudio
        dsEstudioCargado = servidorSGREtapaUno.CargarEstudio(idEstudio)

        ' Name and company are read from the first row, so CargarEstudio must return at least one
        ' row for the study.
        Me.lblNombreEstudio.Text = dsEstudioCargado.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudioCargado.TblEstudio(0).nombreEmpresa

        If dsEstudioCargado.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Se va a la pagina para localizar amenazas en las matrices
        Response.Redirect("LocalizarAmenazasEnMatrices.aspx?IdEmpresa=" &
                          idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' Option "1" opens the threat localization report and "2" opens the dependencies report;
        ' any other value leaves the user on this page.
        Dim selectedOption As String = drpReportes.SelectedValue
        If selectedOption = "1" Then
            Response.Redirect("../Reportes/Etapa3/ReporteLocalizacionAmenazasEscenariosCategorias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        Else
            If selectedOption = "2" Then
                Response.Redirect("../Reportes/Etapa3/ReporteAmenazasDependenciasEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
            End If
        End If
    End Sub
End Class
