Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR


''' <summary>
''' Shows a company's inherent-risk results beside a colored 5×4 risk matrix, and lets the user edit
''' the existing-protection text for each residual-risk level before saving it. On first load,
''' CargarControles reads the inherent-risk data, colors the matrix labels from a semaphore table,
''' hides matrix columns past the largest ejeX, and binds both grids, while Matriz adds criterion
''' text taken from local resources picked by the method id. The company id comes from the IdEmpresa
''' request value and is also kept in lblIdEmpresa, so the idEmpresa field can be restored on
''' postbacks that lack it. Saving rebuilds a dataset from the grid's text boxes and passes it to
''' the configuration service, and any empty text box stops the save.
''' </summary>
Public Class EditarSituacionActual
    Inherits BasePage

    ''' <summary>
    ''' Set again on every request, because each request gets a new page instance; Page_Load refills
    ''' it from the request or from lblIdEmpresa.
    ''' </summary>
    Dim idEmpresa As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request, so only errors raised during the current postback
        ' are shown.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Runs before idEmpresa is set below, which is why CargarControles reads IdEmpresa
            ' from the request itself.
            CargarControles()
            Permisos()
        End If

        If Not IsNothing(Request("IdEmpresa")) Then
            ' Implicit conversion to Integer, so a non-numeric IdEmpresa throws
            ' InvalidCastException here.
            idEmpresa = Request("IdEmpresa")
            lblIdEmpresa.Text = idEmpresa

            CargarNombreEmpresa(Request("IdEmpresa"))
            ' Re-shown on every request that carries IdEmpresa; btnGuardar_Click hides it again
            ' later in the same request after a successful save.
            btnGuardar.Visible = True
        End If
        If lblIdEmpresa.Text <> "" Then
            ' On postbacks without IdEmpresa in the request, the label's persisted text brings the
            ' company id back.
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub

    Private Sub Permisos()

        ' Reads the profile from the session object; the Administrator case changes nothing, and
        ' profiles with no case also keep the buttons as they are.
        Dim Sesion As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case Sesion.IdPerfil
            Case Perfil.Administrador

            Case Perfil.Auditor, Perfil.Transversal
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False

        End Select

    End Sub


    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa
        ConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaLN As DsEmpresa
        dsEmpresaLN = ConfiguracionEmpresa.CargarEmpresa(codigoEmpresa)
        ' Takes the first row only, so the lookup throws if the company returns no rows.
        lblNombreEmpresa.Text = dsEmpresaLN.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarControles()
        Dim semaforo As DataSet
        Dim consultaSemaforo As DaoSemaforo
        Dim ddlIndex As Integer
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR
        ConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' Must be set here because Matriz, called below, reads the idEmpresa field.
        idEmpresa = Request("IdEmpresa")

        Dim riesgoInherente As DsRiesgoInherente

        riesgoInherente = ConfiguracionElementoSGR.ConsultarRiesgoInherente(idEmpresa)
        consultaSemaforo = New DaoSemaforo
        ' The first inherent-risk row's method id selects which semaphore set is loaded.
        semaforo = consultaSemaforo.ConsultarSemaforo(riesgoInherente.TblRiesgoInherente(0).idMetodo, 0, 0)
        PintarMatriz(semaforo)

        ' For method ids 1, 2 and 3, exactly one standard label is shown; any other id shows none.
        lblEstandarMECI.Visible = riesgoInherente.TblRiesgoInherente(0).idMetodo = 1
        lblEstandarASNZ.Visible = riesgoInherente.TblRiesgoInherente(0).idMetodo = 2
        lblEstandarOTRO.Visible = riesgoInherente.TblRiesgoInherente(0).idMetodo = 3
        Matriz(riesgoInherente.TblRiesgoInherente(0).idMetodo)

        gvRiesgoAntesControles.DataSource = riesgoInherente.TblRiesgoInherente
        gvRiesgoAntesControles.DataBind()

        ' Compute returns an Object that is converted to Integer, so an empty semaphore table
        ' (DBNull) makes this throw.
        ddlIndex = semaforo.Tables(0).Compute("MAX(ejeX)", "")

        Dim row As TableRow
        Dim index As Integer
        For Each row In TablaSemaforo.Rows
            ' For example, if the maximum ejeX is 3 and a row has 6 cells, cells 4 and 5 are
            ' hidden; when ddlIndex + 1 exceeds the last index, the loop does not run.
            For index = ddlIndex + 1 To row.Cells.Count - 1
                row.Cells(index).Visible = False
            Next
        Next

    End Sub



    ''' <summary>
    ''' Looks up the first semaphore row whose ejeX equals Fila and ejeY equals Columna, returning
    ''' White when no row matches; an unrecognized color name falls through to the uninitialized
    ''' Color, which is Color.Empty.
    ''' </summary>
    Private Function SeleccionaColor(ByVal Semaforo As DataSet, ByVal Fila As Integer, ByVal Columna As Integer) As System.Drawing.Color
        Dim rows As DataRow() = Semaforo.Tables(0).Select("ejeX = " & Fila & " and ejeY = " & Columna)
        If rows.Length = 0 Then
            Return System.Drawing.Color.White
        End If

        Dim color As System.Drawing.Color
        ' Comparison is exact, so the stored names must be lowercase Spanish words to match.
        Select Case rows(0)("color")
            Case "verde"
                Return System.Drawing.Color.Green
            Case "amarillo"
                Return System.Drawing.Color.Yellow
            Case "naranja"
                Return System.Drawing.Color.Orange
            Case "rojo"
                Return System.Drawing.Color.Red
        End Select

        Return color
    End Function


    ''' <summary>
    ''' The first argument walks 1 to 5 across a level and the second is the level from 1 (Bajo) to
    ''' 4 (Extremo); each label's number is their product, for example lblAlto9 = (3, 3) and
    ''' lblExtremo12 = (3, 4).
    ''' </summary>
    Public Sub PintarMatriz(ByVal Semaforo As DataSet)

        lblExtremo4.BackColor = SeleccionaColor(Semaforo, 1, 4)
        lblExtremo8.BackColor = SeleccionaColor(Semaforo, 2, 4)
        lblExtremo12.BackColor = SeleccionaColor(Semaforo, 3, 4)
        lblExtremo16.BackColor = SeleccionaColor(Semaforo, 4, 4)
        lblExtremo20.BackColor = SeleccionaColor(Semaforo, 5, 4)

        lblAlto3.BackColor = SeleccionaColor(Semaforo, 1, 3)
        lblAlto6.BackColor = SeleccionaColor(Semaforo, 2, 3)
        lblAlto9.BackColor = SeleccionaColor(Semaforo, 3, 3)
        lblAlto12.BackColor = SeleccionaColor(Semaforo, 4, 3)
        lblAlto15.BackColor = SeleccionaColor(Semaforo, 5, 3)

        lblModerado2.BackColor = SeleccionaColor(Semaforo, 1, 2)
        lblModerado4.BackColor = SeleccionaColor(Semaforo, 2, 2)
        lblModerado6.BackColor = SeleccionaColor(Semaforo, 3, 2)
        lblModerado8.BackColor = SeleccionaColor(Semaforo, 4, 2)
        lblModerado10.BackColor = SeleccionaColor(Semaforo, 5, 2)

        lblBajo1.BackColor = SeleccionaColor(Semaforo, 1, 1)
        lblBajo2.BackColor = SeleccionaColor(Semaforo, 2, 1)
        lblBajo3.BackColor = SeleccionaColor(Semaforo, 3, 1)
        lblBajo4.BackColor = SeleccionaColor(Semaforo, 4, 1)
        lblBajo5.BackColor = SeleccionaColor(Semaforo, 5, 1)

    End Sub

    ''' <summary>
    ''' Copies each protection row for the company into a new dataset and adds criterion text chosen
    ''' by row position and method id, then binds that copy to gvProteccionOfrecida.
    ''' </summary>
    Private Sub Matriz(ByVal idMetodo As Integer)

        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR
        ConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsProteccionActual As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo
        Dim proteccionRiesgo As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow
        Dim dsProteccionRiesgoNew As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo
        Dim i As Integer

        dsProteccionActual = ConfiguracionElementoSGR.CargarParametrosPeyRr(idEmpresa)
        dsProteccionRiesgoNew = New Com.Alvozo.LogicaNegocio.DsProteccionRiesgo()
        i = 0
        ' Reads idEmpresa from the field, so the field must already be set when this runs.
        For Each proteccionRiesgo In dsProteccionActual.TblProtExistenteRiesgoResidual

            ' The new table starts empty, so index i always addresses the row that was just added.
            dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual.AddTblProtExistenteRiesgoResidualRow(dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual.NewTblProtExistenteRiesgoResidualRow())
            dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).idProteccionEmpresa = proteccionRiesgo.idProteccionEmpresa
            dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).descripcionPE = proteccionRiesgo.descripcionPE
            dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).colorNivel = proteccionRiesgo.colorNivel
            dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).idDescripcionPE = proteccionRiesgo.idDescripcionPE


            ' Only the first five rows receive criterion text; rows after the fifth keep criterios
            ' unset.
            Select Case i
                Case 0
                    ' Choose maps method id 1, 2 or 3 to the matching resource key; the resource
                    ' text serves as a format string with no arguments, so any literal braces in
                    ' it must be doubled.
                    dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).criterios = String.Format(GetLocalResourceObject(Choose(idMetodo, "lblPrimerValorMECI", "lblPrimerValorASNZ", "lblPrimerValorOTRO")))
                Case 1
                    dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).criterios = String.Format(GetLocalResourceObject(Choose(idMetodo, "lblSegundoValorMECI", "lblSegundoValorASNZ", "lblSegundoValorOTRO")))
                Case 2
                    dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).criterios = String.Format(GetLocalResourceObject(Choose(idMetodo, "lblTercerValorMECI", "lblTercerValorASNZ", "lblTercerValorOTRO")))
                Case 3
                    dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).criterios = String.Format(GetLocalResourceObject(Choose(idMetodo, "lblCuartoValorMECI", "lblCuartoValorASNZ", "lblCuartoValorOTRO")))
                Case 4
                    dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual(i).criterios = String.Format(GetLocalResourceObject(Choose(idMetodo, "lblQuintoValorMECI", "lblQuintoValorASNZ", "lblQuintoValorOTRO")))
            End Select

            i += 1
        Next

        gvProteccionOfrecida.DataSource = dsProteccionRiesgoNew.TblProtExistenteRiesgoResidual
        ' Header text is set before DataBind so that the rendered header shows it.
        gvProteccionOfrecida.Columns(0).HeaderText = GetLocalResourceObject("lblProteccion") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvProteccionOfrecida.DataBind()

    End Sub

    ''' <summary>
    ''' Colors each whole data row by the text of its hidden lblColor label; green rows also get
    ''' white text, and unknown values keep the default colors.
    ''' </summary>
    Protected Sub gvRiesgoAntesControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvRiesgoAntesControles.RowDataBound
        Dim lblColor As Label
        Dim color As String
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' FindControl gives Nothing when the template lacks lblColor, which would make the
            ' next line throw.
            lblColor = CType(e.Row.FindControl("lblColor"), Label)
            color = lblColor.Text
            If color = "rojo" Then
                e.Row.BackColor = Drawing.Color.Red
            ElseIf color = "amarillo" Then
                e.Row.BackColor = Drawing.Color.Yellow
            ElseIf color = "naranja" Then
                e.Row.BackColor = Drawing.Color.Orange
            ElseIf color = "verde" Then
                e.Row.BackColor = Drawing.Color.Green
                e.Row.ForeColor = Drawing.Color.White
            End If
        End If

    End Sub


    ''' <summary>
    ''' Same color mapping as gvRiesgoAntesControles_RowDataBound, but only cell 1 is colored.
    ''' </summary>
    Protected Sub gvProteccionOfrecida_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProteccionOfrecida.RowDataBound

        Dim lblColor As Label
        Dim color As String
        If e.Row.RowType = DataControlRowType.DataRow Then
            lblColor = CType(e.Row.FindControl("lblColor"), Label)
            color = lblColor.Text
            If color = "rojo" Then
                e.Row.Cells(1).BackColor = Drawing.Color.Red
            ElseIf color = "amarillo" Then
                e.Row.Cells(1).BackColor = Drawing.Color.Yellow
            ElseIf color = "naranja" Then
                e.Row.Cells(1).BackColor = Drawing.Color.Orange
            ElseIf color = "verde" Then
                e.Row.Cells(1).BackColor = Drawing.Color.Green
                e.Row.Cells(1).ForeColor = Drawing.Color.White
            End If
        End If

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        Dim dsProteccionGuardar As New Com.Alvozo.LogicaNegocio.DsProteccionRiesgo
        idEmpresa = lblIdEmpresa.Text()
        Dim cont As Integer = 0
        Dim lblIdProteccion2 As Label
        Dim lblIdDescripPE As Label
        Dim txtProteccionExistente As TextBox
        Dim gvRow As GridViewRow
        For Each gvRow In gvProteccionOfrecida.Rows
            ' One dataset row is added per grid row and then filled by index cont, which stays in
            ' step with the rows added.
            dsProteccionGuardar.TblProtExistenteRiesgoResidual.AddTblProtExistenteRiesgoResidualRow(dsProteccionGuardar.TblProtExistenteRiesgoResidual.NewTblProtExistenteRiesgoResidualRow())
            lblIdProteccion2 = gvRow.FindControl("lblIdProteccionEmpresa")
            lblIdDescripPE = gvRow.FindControl("lblIdDescripcionPE")
            txtProteccionExistente = gvRow.FindControl("txtProteccionExistente")

            ' Any empty text box stops the whole save, so nothing is sent to the service, even for
            ' rows already read.
            If txtProteccionExistente.Text = "" Then
                Try

                    Dim errorLN = New ExceptionLogicaNegocio
                    Dim objetoError = New ErrorLogicaNegocio
                    objetoError.Descripcion = String.Format(GetLocalResourceObject("lblCampoObligatorio"))
                    errorLN.agregarError(objetoError)
                    ucErroresLN.llenarErrores(errorLN)
                    ' The exception is thrown only to be caught at once; the catch shows the
                    ' already-filled error control and leaves the handler.
                    Throw errorLN
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Return
                End Try
            End If

            ' Label text is converted implicitly to the column types, so these hidden labels must
            ' hold numeric ids.
            dsProteccionGuardar.TblProtExistenteRiesgoResidual(cont).idProteccionEmpresa = lblIdProteccion2.Text
            dsProteccionGuardar.TblProtExistenteRiesgoResidual(cont).descripcionPE = txtProteccionExistente.Text
            dsProteccionGuardar.TblProtExistenteRiesgoResidual(cont).idDescripcionPE = lblIdDescripPE.Text
            dsProteccionGuardar.TblProtExistenteRiesgoResidual(cont).idEmpresa = lblIdEmpresa.Text
            ' The residual-risk description id is sent as 0 for every row.
            dsProteccionGuardar.TblProtExistenteRiesgoResidual(cont).idDescripcionRR = 0
            cont = cont + 1

        Next

        Dim servicioElementoSgr As IConfiguracionElementoSGR
        servicioElementoSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            ' On success the save button is swapped for the back button; only
            ' ExceptionLogicaNegocio is caught, and other exceptions propagate.
            servicioElementoSgr.GuardarParametrizacionProteccionExistenteRiesgoResidual(dsProteccionGuardar)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False


        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnVolver.Visible = False
        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEmpresa was restored from the request or lblIdEmpresa in Page_Load during this same
        ' postback.
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
