Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Comunes.Formateador
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing

''' <summary>
''' Web page for one company's inherent-risk settings: an editable grid of risk descriptions plus a
''' read-only probability-by-impact matrix of colored cells, which is rebuilt on every request that
''' renders the page.
''' </summary>
Public Class EditarRiesgoInherente
    Inherits BasePage

    ''' <summary>
    ''' Only lives for one request; the company id is carried across postbacks in lblIdEmpresa.Text
    ''' and copied back here during each load.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False
        Me.lblExito.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The request value is implicitly converted to Integer, so a non-numeric IdEmpresa
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                ' Without an IdEmpresa on the first request, no data is loaded and btnGuardar
                ' keeps whatever visibility the markup gives it.
                CargarControles(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                Me.btnGuardar.Visible = True
            End If
            ' Runs only on the first request; the disabled state of the buttons then persists with
            ' the page's control state.
            Permisos()
        End If
        ' Runs on every request, before any click handler, so btnVolver_Click and CrearSemaforo
        ' can rely on idEmpresa being set.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text

    End Sub

    Private Sub Permisos()
        Dim sesion As Sesion
        sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Administrators and any other profile keep the buttons as they are; only consultants and
        ' guests lose both save and cancel. A missing session object makes sesion Nothing and
        ' throws here.
        Select Case sesion.IdPerfil
            Case PerfilEnum.AdmininstradorSGUA
            Case PerfilEnum.Consultor, PerfilEnum.Invitado
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns idMetodo as Object; it also sets
    ''' lblNombreEmpresa. It assumes the company query returns at least one row, since index 0 on an
    ''' empty table throws.
    ''' </summary>
    Private Function CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim mantenimientoEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim empresa As DsEmpresa = mantenimientoEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa

        Return empresa.tblEmpresa(0).idMetodo
    End Function

    Private Sub CargarControles(ByVal idEmpresa As Integer)
        Dim metodo As Integer = CargarNombreEmpresa(idEmpresa)

        Dim config As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim objDataSet As DsRiesgoInherente = config.ConsultarRiesgoInherente(idEmpresa)
        ' Assumes the service returns at least one inherent-risk row.
        lblEstandar.Text = objDataSet.TblRiesgoInherente(0).nombreMetodo

        gvRiesgoAntesControles.DataSource = objDataSet
        ' The header text is set before DataBind so the bound grid renders it: the localized label
        ' followed by the asterisk resource.
        gvRiesgoAntesControles.Columns(1).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblRACRI") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvRiesgoAntesControles.DataBind()

        ' The matrix is built after binding the editable grid because it depends on the same
        ' company id.
        CrearSemaforo()
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        Dim objDsRiesgoInherente As New DsRiesgoInherente
        idEmpresa = lblIdEmpresa.Text
        Dim index As Integer = 0

        ' Builds a fresh dataset with one row per grid row. Any empty description aborts the whole
        ' save before the service is called, so a save is all or nothing.
        For Each row As GridViewRow In gvRiesgoAntesControles.Rows
            ' The row is appended first so that TblRiesgoInherente(index) below refers to the row
            ' just added; index advances once per grid row.
            objDsRiesgoInherente.TblRiesgoInherente.AddTblRiesgoInherenteRow(objDsRiesgoInherente.TblRiesgoInherente.NewTblRiesgoInherenteRow)
            Dim idRiesgoInherenteEmpresa As Label = CType(row.FindControl("lblIdRiesgoInherenteEmpresa"), Label)
            Dim lblIdDescripcion As Label = CType(row.FindControl("lblIdDescripcion"), Label)
            Dim lblIdRiesgo As Label = CType(row.FindControl("lblIdRiesgo"), Label)
            Dim txtRiesgo As TextBox = CType(row.FindControl("txtRiesgo"), TextBox)

            ' Only a truly empty box is rejected; text made only of spaces passes.
            If txtRiesgo.Text = "" Then
                Try
                    Dim exceptionLN As New ExceptionLogicaNegocio
                    Dim errorLN As New ErrorLogicaNegocio
                    errorLN.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    exceptionLN.agregarError(errorLN)
                    ucErroresLN.llenarErrores(exceptionLN)
                    ' Thrown only to jump into the Catch just below. The error control was already
                    ' filled above.
                    Throw exceptionLN
                Catch ex As Exception
                    ' The matrix cell labels are added in code and are not restored on postback,
                    ' so every path that ends the request rebuilds the matrix.
                    CrearSemaforo()
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If

            ' Label and textbox strings are converted implicitly to the typed dataset columns;
            ' non-numeric ids throw here.
            objDsRiesgoInherente.TblRiesgoInherente(index).idRiesgoInherenteEmpresa = idRiesgoInherenteEmpresa.Text
            objDsRiesgoInherente.TblRiesgoInherente(index).descripcion = txtRiesgo.Text
            objDsRiesgoInherente.TblRiesgoInherente(index).idDescripcion = lblIdDescripcion.Text
            objDsRiesgoInherente.TblRiesgoInherente(index).idEmpresa = lblIdEmpresa.Text
            index += 1
        Next

        Dim config As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            '------------ Parametrizacion Riesgo Inherente ------------------
            config.GuardarParametrizacionRiesgoInherente(objDsRiesgoInherente)
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True

            btnVolver.Visible = True
            ' After a successful save only the Volver button remains as a way forward.
            btnGuardar.Visible = False
            '------------ Fin Parametrizacion Riesgo Inherente ------------------
        Catch exLN As ExceptionLogicaNegocio
            'si no se guardaron los datos, no se borran los parámetros
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
            ' Keeps the save button available so the user can correct the values and retry.
            btnGuardar.Visible = True
            CrearSemaforo()
            Return
        End Try
        CrearSemaforo()
    End Sub

    Protected Sub gvRiesgoAntesControles_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvRiesgoAntesControles.RowDataBound
        ' Maps the row's lblColor text to the background of the first cell. Green also gets white
        ' text, and unrecognized values leave the cell unstyled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim valor As String = lblColor.Text

            If valor = "rojo" Then
                e.Row.Cells(0).BackColor = Color.Red

            ElseIf valor = "amarillo" Then
                e.Row.Cells(0).BackColor = Color.Yellow

            ElseIf valor = "naranja" Then
                e.Row.Cells(0).BackColor = Color.Orange

            ElseIf valor = "verde" Then
                e.Row.Cells(0).BackColor = Color.Green
                e.Row.Cells(0).ForeColor = Color.White

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataTable with one row per probability and one string column per impact value. Each
    ''' impact cell then gets a label colored by the criticality service and showing the first
    ''' letter of the matching risk description. Example: 3 probabilities and 4 impacts give 6
    ''' columns (id, value, then 4 impacts) and 12 colored cells.
    ''' </summary>
    Private Sub CrearSemaforo()
        Dim config As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim sistemaGesti As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        'Extraigo la informacion de probabilidad de base de datos
        Dim probRow As DsProbabilidad = config.ConsultarProbabilidad(idEmpresa)
        Dim impRow As DsImpacto = config.ConsultarImpacto(idEmpresa)

        'Se crea una grilla 
        Dim dataTable As New DataTable
        Dim tipoColumnaEntera As Type = Type.GetType("System.Int32")
        Dim tipoColumnaString As Type = Type.GetType("System.String")

        Dim strProbabilidadImpacto As String = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValor"))
        dataTable.Columns.Add("idProbabilidad", tipoColumnaEntera)
        ' The column name comes from a resource; its values are read back later as Cells(1).Text.
        dataTable.Columns.Add(strProbabilidadImpacto, tipoColumnaEntera)

        Dim dataRow As DataRow
        Dim i As Integer = 0

        'Carga las probabilidades y valores para agruparlas
        For Each impactoProbabilidad As DsProbabilidad.tblProbabilidadRow In probRow.tblProbabilidad
            dataRow = dataTable.NewRow()
            dataRow("idProbabilidad") = impactoProbabilidad.idProbabilidad
            dataRow(strProbabilidadImpacto) = impactoProbabilidad.valorProbabilidad
            dataTable.Rows.Add(dataRow)
        Next

        'Una vez cargadas las columnas iniciales, se cargan los valores de los impactos
        For Each impactoRow As DsImpacto.TblImpactoRow In impRow.TblImpacto
            ' Impact values become column names, so two impacts with the same value make
            ' Columns.Add throw.
            dataTable.Columns.Add(CStr(impactoRow.valorImpacto), tipoColumnaString)
        Next

        gvRiesgo.DataSource = dataTable
        gvRiesgo.DataBind()

        Dim lblIdImpacto As Label
        Dim lblValorImpacto As Label
        Dim objCeldaImpacto As TableCell
        Dim txtControl As Label
        Dim dsCriticidad As DsCriticidad

        gvRiesgo.HeaderRow.Cells(0).Visible = True
        idEmpresa = lblIdEmpresa.Text
        gvRiesgo.HeaderRow.Cells(0).Visible = False

        For Each objFila As GridViewRow In gvRiesgo.Rows
            If objFila.RowType = DataControlRowType.DataRow Then
                ' Hides the probability id so each data row shows the value column followed by the
                ' impact cells.
                objFila.Cells(0).Visible = False
                objFila.Cells(1).Font.Bold = True

                ' Cells from index 2 on follow the order of impRow.TblImpacto, so i - 2 picks the
                ' matching impact row.
                For i = 2 To objFila.Cells.Count - 1
                    objCeldaImpacto = objFila.Cells(i)
                    txtControl = New Label
                    txtControl.Width = 45
                    txtControl.Height = 35
                    objCeldaImpacto.Controls.Add(txtControl)

                    'IdImpacto
                    lblIdImpacto = New Label
                    lblIdImpacto.Text = impRow.TblImpacto.Item(i - 2).idImpacto
                    lblIdImpacto.Visible = False
                    objCeldaImpacto.Controls.Add(lblIdImpacto)

                    'ValorImpacto
                    lblValorImpacto = New Label
                    lblValorImpacto.Text = impRow.TblImpacto.Item(i - 2).valorImpacto
                    lblValorImpacto.Visible = False
                    objCeldaImpacto.Controls.Add(lblValorImpacto)

                    ' Looks up the color for this probability value and impact value. Only the
                    ' first criticality row is used, and an empty result throws.
                    dsCriticidad = sistemaGesti.ObtenerColorSemaforoRiesgoInherente(CInt(objFila.Cells(1).Text), CInt(lblValorImpacto.Text), idEmpresa)
                    Dim colorFila As String = dsCriticidad.TblCriticidad.Item(0).colorNivel

                    'Modifica el color de cada fila
                    If colorFila = "rojo" Then
                        txtControl.BackColor = Drawing.Color.Red
                    ElseIf colorFila = "amarillo" Then
                        txtControl.BackColor = Drawing.Color.Yellow
                    ElseIf colorFila = "verde" Then
                        txtControl.BackColor = Drawing.Color.Green
                        txtControl.ForeColor = Drawing.Color.White
                    ElseIf colorFila = "naranja" Then
                        txtControl.BackColor = Drawing.Color.Orange
                    End If
                    ' Green keeps the white text set above. All other colors, including
                    ' unrecognized ones, get black text.
                    If colorFila <> "verde" Then txtControl.ForeColor = Color.Black

                    Dim objRiesgoInherente = config.ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(idEmpresa, CInt(objFila.Cells(1).Text), CInt(lblValorImpacto.Text))
                    Dim inicialRiesgo As String = ""
                    ' If several rows match, the last one's initial wins. No rows leaves the cell
                    ' empty, and Left of an empty description also gives "".
                    For Each objImpacto As DsRiesgoInherente.TblRiesgoInherenteRow In objRiesgoInherente.TblRiesgoInherente
                        inicialRiesgo = Left(objImpacto.descripcion, 1)
                    Next

                    txtControl.Text = inicialRiesgo
                    txtControl.Font.Size = 10

                Next i
                i = 2
            End If
        Next objFila
        ' Copies the header texts into the footer shifted one cell left, to line up with the data
        ' rows whose id cell is hidden. Example: a header of id, Valor, 1, 2, 3 gives a footer of
        ' Valor, 1, 2, 3, and the loop ends with i = 5, so cell 4 is hidden. This requires the
        ' grid to render a footer row.
        For i = 1 To gvRiesgo.HeaderRow.Cells.Count - 1
            gvRiesgo.FooterRow.Cells(i - 1).Text = gvRiesgo.HeaderRow.Cells(i).Text
        Next
        gvRiesgo.FooterRow.Cells(i - 1).Visible = False
        ' Only the footer's shifted labels stay visible as the impact axis.
        gvRiesgo.HeaderRow.Visible = False
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Redirects to the address kept in session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEmpresa was restored from the label during Page_Load, which runs before this handler.
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
End Class
