Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Calificacion
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Resources
Imports System.Web.UI.WebControls
Partial Class EditarEvalAmenazas
    Inherits BasePage

    Dim idEmpresa, idPagina, idMetodo As Integer

    ''' <summary>
    ''' Runs on every request. Only the first request reads the query string; the values are stored
    ''' in labels so that postbacks can recover them from view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then

                ' Request returns a string that is converted to Integer here, so a non-numeric
                ' IdEmpresa throws before anything is loaded.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa

                ' If IdPagina is absent, the Nothing string converts to 0, which selects the
                ' general-parameters view below.
                idPagina = Request("IdPagina")
                lblIdPagina.Text = idPagina
                lblIdPagina.Visible = False

                ' Order matters: CargarNombreEmpresa sets idMetodo, and LlenarCriterios (reached
                ' through CargarControles) reads it when lblIdPagina is 1.
                CargarNombreEmpresa(Request("IdEmpresa"))
                CargarControles(idEmpresa)

                btnGuardar.Visible = True

            End If

            ' When IdEmpresa was not supplied, idPagina was never assigned and stays 0, so the
            ' general-parameters heading and help key are used.
            If idPagina = 0 Then
                lblEditarParametrosGenerales.Visible = True
                lblRuta1.Visible = True
                Master.ParametroAyuda = "EDITAR_PARAMETROS_GENERALES"
            Else
                lblEditarParametrosMonitoreo.Visible = True
                lblRuta2.Visible = True
                Master.ParametroAyuda = "EDITAR_PARAMETROS_MONITOREO"
            End If

            If Not IsNothing(Request("BCP")) Then
                ' The encoded value is kept only as a flag: btnVolver_Click checks whether lblBCP
                ' is non-empty to choose the return page.
                lblBCP.Text = Server.HtmlEncode(Request("BCP"))
            End If

            Permisos()
        End If
        ' Fields are rebuilt on each request, so on postbacks idEmpresa and idPagina come back
        ' only from these labels. idMetodo is not restored and stays 0 after the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdPagina.Text <> "" Then
            idPagina = CInt(lblIdPagina.Text)
        End If
    End Sub
    ''' <summary>
    ''' Profile 13 keeps every control enabled, and profiles 3 and 6 lose the save button. Any other
    ''' profile falls through the Select with nothing changed.
    ''' </summary>
    Private Sub Permisos()
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case sesion.IdPerfil
            Case 13
                'Todos los permisos
            Case 3, 6
                btnGuardar.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Reads only the first row of tblEmpresa, so an empty result throws on index 0. The method
    ''' also stores the company's idMetodo for the criteria selection.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa
        servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
        idMetodo = dsEmpresa.tblEmpresa(0).idMetodo


    End Sub
    ''' <summary>
    ''' Loads the existing-protection and residual-risk parameters, adds criteria text to them and
    ''' binds the result to the grid.
    ''' </summary>
    Private Sub CargarControles(ByVal idEmpresa As Integer)
        Dim servicioConfiguracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim dsProteccionRiesgoCriterios As DsProteccionRiesgo
        dsProteccionRiesgo = servicioConfiguracionElementoSGR.CargarParametrosPeyRr(idEmpresa)
        dsProteccionRiesgoCriterios = LlenarCriterios(dsProteccionRiesgo)

        gvProteccionExistente.DataSource = dsProteccionRiesgoCriterios
        gvProteccionExistente.DataBind()
        gvProteccionExistente.Visible = True

    End Sub
    ''' <summary>
    ''' Copies each input row into a new dataset, adding localized criteria text chosen by the row's
    ''' position i. For example, with page 1 and idMetodo 3, rows 0–3 get
    ''' lblCriterioEvaluacionOTRO_PERR1–4, and the fifth row (i = 4) gets none.
    ''' </summary>
    Public Function LlenarCriterios(ByVal parametrosPeyRr As DsProteccionRiesgo)
        Dim dsProteccion As New DsProteccionRiesgo
        Dim i As Integer = 0

        For Each Row As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow In parametrosPeyRr.TblProtExistenteRiesgoResidual

            ' A new row is appended and then addressed by index i. This works because dsProteccion
            ' starts empty, so the i-th added row sits at position i.
            dsProteccion.TblProtExistenteRiesgoResidual.AddTblProtExistenteRiesgoResidualRow(dsProteccion.TblProtExistenteRiesgoResidual.NewTblProtExistenteRiesgoResidualRow)
            dsProteccion.TblProtExistenteRiesgoResidual(i).idDescripcionPE = Row.idDescripcionPE
            dsProteccion.TblProtExistenteRiesgoResidual(i).idDescripcionRR = Row.idDescripcionRR
            dsProteccion.TblProtExistenteRiesgoResidual(i).descripcionPE = Row.descripcionPE
            dsProteccion.TblProtExistenteRiesgoResidual(i).descripcionRR = Row.descripcionRR
            dsProteccion.TblProtExistenteRiesgoResidual(i).idProteccionEmpresa = Row.idProteccionEmpresa
            ' Column headers are rebuilt on every iteration. The asterisk resource marks the
            ' protection and residual columns as required.
            With gvProteccionExistente
                Dim enunciadoPE As String = GetGlobalResourceObject("Idioma", "lblPE") & GetGlobalResourceObject("Idioma", "lblAsterisco")
                Dim enunciadoRR As String = GetGlobalResourceObject("Idioma", "lblRR") & GetGlobalResourceObject("Idioma", "lblAsterisco")
                .Columns(0).HeaderText = enunciadoPE
                .Columns(2).HeaderText = enunciadoRR
            End With


            ' Relies on Page_Load having filled lblIdPagina before CargarControles runs. On page
            ' 0, rows 0–4 get lblCriterioEvaluacion1–5, and any later row gets no criteria.
            If CDbl(lblIdPagina.Text) = 0 Then 'pagina de parametros generales
                If i = 0 Then
                    dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCriterioEvaluacion1")))
                ElseIf i = 1 Then
                    dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCriterioEvaluacion2")))
                ElseIf i = 2 Then
                    dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCriterioEvaluacion3")))
                ElseIf i = 3 Then
                    dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCriterioEvaluacion4")))
                ElseIf i = 4 Then
                    dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCriterioEvaluacion5")))
                End If
            ElseIf CDbl(lblIdPagina.Text) = 1 Then 'pagina camos Monitoreo BCP
                ' Choose(i + 1, ...) maps i = 0 to the first key, i = 1 to the second, and so on.
                ' An idMetodo other than 1, 2 or 3 leaves criterios unset.
                Select Case idMetodo
                    Case 1, 2 'Si es aguacero y perdida maxima tiene criterios de evaluacion
                        dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", Choose(i + 1, "lblCriterioEvaluacionPERR1", "lblCriterioEvaluacionPERR2", "lblCriterioEvaluacionPERR3", "lblCriterioEvaluacionPERR4", "lblCriterioEvaluacionPERR5"))))
                    Case 3 'Si es otro metodo
                        If i < 4 Then
                            dsProteccion.TblProtExistenteRiesgoResidual(i).criterios = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", Choose(i + 1, "lblCriterioEvaluacionOTRO_PERR1", "lblCriterioEvaluacionOTRO_PERR2", "lblCriterioEvaluacionOTRO_PERR3", "lblCriterioEvaluacionOTRO_PERR4"))))
                        End If
                End Select
            End If
            i = i + 1
        Next
        Return dsProteccion
    End Function

    ''' <summary>
    ''' Rebuilds the dataset from the grid's edited text boxes and hidden id labels. A single empty
    ''' field aborts the whole save, so nothing is persisted unless every row is complete.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim dsProteccionRiesgo As New DsProteccionRiesgo

        idEmpresa = CInt(lblIdEmpresa.Text)


        Dim j As Integer = 0
        For Each row As GridViewRow In gvProteccionExistente.Rows
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual.AddTblProtExistenteRiesgoResidualRow(dsProteccionRiesgo.TblProtExistenteRiesgoResidual.NewTblProtExistenteRiesgoResidualRow)

            Dim idProteccionEmpresa As Label = CType(row.FindControl("lblIdProteccionEmpresa"), Label)
            Dim lblIdPE As Label = CType(row.FindControl("lblIdDescripcionPE"), Label)
            Dim lblIdRR As Label = CType(row.FindControl("lblIdDescripcionRR"), Label)
            Dim txtPE As TextBox = CType(row.FindControl("txtProteccionExistente"), TextBox)
            Dim txtRR As TextBox = CType(row.FindControl("txtRiesgoResidual"), TextBox)

            If txtPE.Text = "" Then
                ' The exception is thrown only to reach the Catch block, which shows the error
                ' control filled above and leaves the handler.
                Try
                    Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim errorLogicaNegocio As New ErrorLogicaNegocio
                    errorLogicaNegocio.Descripcion = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio")))
                    exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                    ucErroresLN.llenarErrores(exceptionLogicaNegocio)
                    Throw exceptionLogicaNegocio
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If
            If txtRR.Text = "" Then
                Try
                    Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim errorLogicaNegocio As New ErrorLogicaNegocio
                    errorLogicaNegocio.Descripcion = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio")))
                    exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                    ucErroresLN.llenarErrores(exceptionLogicaNegocio)
                    Throw exceptionLogicaNegocio
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If

            ' The ids come from hidden labels in each row's template, and CInt throws if one is
            ' empty or not numeric.
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).idProteccionEmpresa = CInt(idProteccionEmpresa.Text)
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).idDescripcionPE = CInt(lblIdPE.Text)
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).descripcionPE = txtPE.Text
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).idDescripcionRR = CInt(lblIdRR.Text)
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).descripcionRR = txtRR.Text
            ' Every row carries the company id taken from the label, not from the field.
            dsProteccionRiesgo.TblProtExistenteRiesgoResidual(j).idEmpresa = CInt(lblIdEmpresa.Text)


            j = j + 1
        Next
        Dim servicioConfiguracionElementoSGR As IConfiguracionElementoSGR
        servicioConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' Only ExceptionLogicaNegocio is caught, so any other exception from the service
        ' propagates out of the handler.
        Try
            servicioConfiguracionElementoSGR.GuardarParametrizacionProteccionExistenteRiesgoResidual(dsProteccionRiesgo)
            ' On success, save is hidden and only the back button remains, which prevents a second
            ' submit from the same view.
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnVolver.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' idEmpresa is valid here because Page_Load restores it from lblIdEmpresa before the click
    ''' handler runs.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblBCP.Text <> "" Then
            Response.Redirect("../BCP/ParametrosMonitoreoBcp.aspx?" & "IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("ParametrosSGR.aspx?" & "IdEmpresa=" & idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Any row command re-applies the column 0 header text. Column 2's header is not reset here.
    ''' </summary>
    Protected Sub gvProteccionExistente_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvProteccionExistente.RowCommand
        With gvProteccionExistente
            Dim enunciadoPE As String = GetGlobalResourceObject("Idioma", "lblPE") & GetGlobalResourceObject("Idioma", "lblAsterisco")
            .Columns(0).HeaderText = enunciadoPE
        End With
    End Sub
End Class
