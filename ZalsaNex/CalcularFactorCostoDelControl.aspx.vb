Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

Public Class CalcularFactorCostoDelControl
    Inherits BasePage

    ''' <summary>
    ''' These hold the ids for the current request only; Page_Load refills them before any control
    ''' event handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
 
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both are reset on every load, so the analysis button stays disabled unless a later call
        ' to habilitarBotónVerAnalisis enables it again.
        ucErroresLN.Visible = False
        btnVerAnalisis.Enabled = False
        If (Not IsPostBack) Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the request value is not numeric; the cost catalog grid is bound
                ' only when a company id is present.
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
                obtenerDatosDeCosto()
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = CStr(idEstudio)
                cargarControles(idEstudio)
                habilitarBotónVerAnalisis(idEstudio)
                ' CargarEstudio must return at least one row, because row 0 is read directly.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

        End If
        ' The label text is carried across postbacks, which is how the ids survive; an empty label
        ' leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno
        servicioEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datosEstudio As DsEstudio = servicioEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = datosEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub obtenerDatosDeCosto()
        Dim servicioConfiguracionControl As IConfiguracionElementoSGR
        servicioConfiguracionControl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsCostoControl = servicioConfiguracionControl.ConsultarCostoControles()
        gvCostoControl.DataSource = ds
        gvCostoControl.DataBind()
    End Sub

    Protected Sub cargarControles(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaCinco
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' Each returned row carries the control's idCosto, where 0 means no cost has been chosen
        ' yet.
        Dim dsDatos As DsEstudioControl = servicio.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)
        gvListaControles.DataSource = dsDatos
        gvListaControles.DataBind()
        gvListaControles.Visible = True
        ' A fresh bind hides the success message and shows Save again.
        lblExito.Visible = False
        btnGuardar.Visible = True
        habilitarBotónVerAnalisis(idEstudio)

    End Sub

    Protected Sub habilitarBotónVerAnalisis(ByVal idEstudio As Integer)

        Dim serviceEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim serviceEtapaCinco As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        ' Starts True, so a study with no controls also enables the button.
        Dim analizar As Boolean = True

        Dim dsDatos As DsEstudioControl = serviceEtapaCinco.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)

        ' Example: rows with idCosto 3 and then 0 set analizar to False at the second row, and the
        ' loop stops there.
        For Each tblEstudioControl As DsEstudioControl.TblEstudioControlRow In dsDatos.TblEstudioControl
            If tblEstudioControl.idCosto = 0 Then
                analizar = False
                Exit For
            End If
        Next

        ' The session must hold a Sesion object, because IdPerfil is read from it below.
        Dim sesionActual As Sesion = Session(WebCambios.DATOS_SESION)

        If (analizar = True) Then

            btnVerAnalisis.Enabled = True
            ' For profile 6 the enabled button is also added to ControlesExcluidosReadOnly.
            If sesionActual.IdPerfil = 6 Then
                ControlesExcluidosReadOnly.Add(btnVerAnalisis)
            End If

        Else
            btnVerAnalisis.Enabled = False
        End If

        ' For any other profile, the study's state for cost-effectiveness analysis is updated on
        ' every call, whether or not analizar is True.
        If sesionActual.IdPerfil <> 6 Then
            serviceEtapaCinco.ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio(idEstudio)
        End If
    End Sub
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        Dim servicioConfiguracionControl As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim servicioEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim servicioEtapaCinco As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' Needs lblIdEmpresa to hold a number when the grid binds, which means the page must have
        ' been opened with IdEmpresa.
        idEmpresa = CInt(lblIdEmpresa.Text)
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblIdCosto As Label = e.Row.FindControl("lblIdCosto")
            Dim lblIdFactorCostoControl As Label = e.Row.FindControl("lblIdFactorCostoControl")
            ' A cell's NamingContainer is its GridViewRow, and drpCosto is searched for within
            ' that row.
            Dim rowActual As GridViewRow = e.Row.Cells(2).NamingContainer
            Dim drpCosto As DropDownList = rowActual.FindControl("drpCosto")
            ' The catalog is queried again for each data row.
            Dim ds As DsCostoControl = servicioConfiguracionControl.ConsultarCostoControles()
            drpCosto.DataSource = ds
            drpCosto.DataValueField = ds.TblCostoControl.idCostoColumn.ColumnName
            drpCosto.DataTextField = ds.TblCostoControl.significadoCostoColumn.ColumnName
            drpCosto.DataBind()
            ' Save turns an empty SelectedValue into 0, so a blank choice is stored as having no
            ' cost.
            WebCambios.adicionaVacioADropDown(drpCosto)
            ' A label value of "0" leaves the default item selected; any other value preselects
            ' the saved cost.
            If (lblIdCosto.Text <> "0") Then
                drpCosto.SelectedValue = lblIdCosto.Text
            End If
        End If

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        ' Rows are added in grid order, and contador indexes the row just added because it only
        ' advances on data rows. Example: three data rows fill rows 0, 1 and 2.
        Dim dataModificados As New DsEstudioControl
        Dim contador As Integer = 0
        For Each row As GridViewRow In gvListaControles.Rows
            If (row.RowType = DataControlRowType.DataRow) Then
                Dim lblIdEstudioControl As Label = row.FindControl("lblIdEstudioControl")
                Dim drpCosto As DropDownList = row.FindControl("drpCosto")
                Dim idCosto As Integer
                dataModificados.TblEstudioControl.AddTblEstudioControlRow(dataModificados.TblEstudioControl.NewTblEstudioControlRow)
                If drpCosto.SelectedValue = "" Then
                    idCosto = 0
                Else
                    idCosto = CInt(drpCosto.SelectedValue)
                End If
                dataModificados.TblEstudioControl(contador).idEstudioControl = CInt(lblIdEstudioControl.Text)
                dataModificados.TblEstudioControl(contador).idCosto = idCosto
                contador = contador + 1
            End If
        Next
        Dim servicioEtapaCinco As ISistemaGestionRiesgosEtapaCinco
        servicioEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        Try
            ' On success, Save is hidden, Volver is shown, and the threat panel is closed.
            servicioEtapaCinco.GuardarFactorCostoControl(dataModificados)
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True
            'Ocultar la tabla de amenazas por control
            gvListaAmenazas.Visible = False
            lblDatos.Visible = False
            lblPromedioActivos.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            Exit Sub
        End Try

        ' The button is re-evaluated after saving so that it reflects the newly stored costs.
        habilitarBotónVerAnalisis(idEstudio)
    End Sub

    Protected Sub btnVerAnalisis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVerAnalisis.Click
        ' The query string carries the ids that Page_Load restored from the labels.
        Response.Redirect("CostoControlesEnEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("CostoEfectividadDeControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub


    Protected Sub gvListaControles_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaControles.RowCommand
        Dim servicioEtapaCinco As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim servicioConfiguracionControl As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Try
            ' Only the VERAMENAZAS command is handled, and its CommandArgument must be a numeric
            ' control id.
            If e.CommandName = "VERAMENAZAS" Then

                Dim idControl As Integer = CInt(e.CommandArgument)
                Dim dsDatos As DsEstudioAmenaza = servicioEtapaCinco.ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)
                gvListaAmenazas.DataSource = dsDatos
                gvListaAmenazas.DataBind()
                gvListaAmenazas.Visible = True
                Dim ds As DsControl = servicioConfiguracionControl.ConsultarControles(idControl)
                ' The heading combines the resource text with the control id and the description
                ' taken from the first row returned.
                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblAmenazaControl") & ": " & ds.TblControl(0).idControl & "-" & ds.TblControl(0).descripcionControl
                lblDatos.Visible = True
                Dim valorPromedio As Decimal
                Dim totalActivo As Decimal
                Dim contador As Integer = 0
                Dim fila As DsEstudioAmenaza.TblEstudioAmenazaRow
                ' The average is the sum of valorTotalActivo divided by the row count. Example:
                ' 100.00 and 300.00 give 200.00, which is shown after the local currency symbol
                ' with two decimals.
                For Each fila In dsDatos.TblEstudioAmenaza
                    totalActivo = totalActivo + fila.valorTotalActivo
                    contador = contador + 1
                Next
                valorPromedio = totalActivo / contador
                lblValorPromedio.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal"))) & FormatNumber(valorPromedio, 2)
                lblPromedioActivos.Text = Me.GetGlobalResourceObject("Idioma", "lblPromedioActivos") & " = " & lblValorPromedio.Text

            End If
        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub


        End Try

        ' This runs for any command name, because it sits outside the If block: Save becomes
        ' visible and the analysis button is re-evaluated.
        btnGuardar.Visible = True
        habilitarBotónVerAnalisis(idEstudio)

    End Sub

End Class
