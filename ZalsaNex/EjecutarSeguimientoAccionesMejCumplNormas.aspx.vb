Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Partial Class EjecutarSeguimientoAccionesMejCumplNormas
    Inherits BasePage

    ''' <summary>
    ''' Shows the chapters of one audit plan for one company in a grid, lets the user choose an
    ''' effectiveness rating for each chapter, saves those ratings through the audit service, and
    ''' links to related pages. On the first request Page_Load reads the company and plan ids from
    ''' the query string, loads the company name and binds the grid, then stores the ids in labels.
    ''' On every request, postbacks included, it reads the ids back from those labels into the page
    ''' fields, because fields do not survive a postback. Row binding fills and preselects each
    ''' row's dropdown, saving gathers the rows into a dataset, and the navigation buttons build
    ''' query strings from the restored fields.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idPlanMejoramientoAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        btnVolver.Visible = True

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                'Cargar la consulta de los capítulos que debe tener el plan
                consultarCapitulosParaEjecucionSeguimiento(idEmpresa, idPlanAuditoria)
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If
        End If

        ' This runs on every request, so the save, row command and navigation handlers can rely on
        ' these fields. A field keeps its default of 0 only when its label is still empty.
        If Not lblIdEmpresa.Text = "" Then idEmpresa = lblIdEmpresa.Text
        If Not lblIdPlanAuditoria.Text = "" Then idPlanAuditoria = lblIdPlanAuditoria.Text
        If Not lblIdPlanMejoramientoAuditoria.Text = "" Then idPlanMejoramientoAuditoria = lblIdPlanMejoramientoAuditoria.Text
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim tblEmpresas As DsEmpresa
        tblEmpresas = servicio.CargarEmpresa(IdEmpresa)

        ' The company name comes from the first returned row.
        lblNombreEmpresa.Text = tblEmpresas.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' The grid is bound from the first load and again after a successful save, so the grid always
    ''' reflects what the service returns at that moment.
    ''' </summary>
    Protected Sub consultarCapitulosParaEjecucionSeguimiento(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim dsCapitulos As DsCapitulo

        dsCapitulos = servicio.ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas(idEmpresa, idPlanAuditoria)

        gvListaCapitulos.DataSource = dsCapitulos
        gvListaCapitulos.DataBind()


    End Sub

    Protected Sub gvListaCapitulos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCapitulos.RowDataBound
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsEfectividad As DsEfectividadTratamiento
        Dim drpEfectividad As DropDownList
        Dim gvr As GridViewRow
        Dim txtIdEfectividad As Label

        If e.Row.RowType = DataControlRowType.DataRow Then

            txtIdEfectividad = CType(e.Row.FindControl("lblIdEfectividad"), Label)
            ' A cell's naming container is its own row, so gvr is the same row as e.Row.
            gvr = CType(e.Row.Cells(2).NamingContainer, GridViewRow)
            drpEfectividad = CType(gvr.FindControl("drpEfectividad"), DropDownList)

            'Llena el dropdown de efectividad de los tratamientos
            dsEfectividad = servicio.ConsultarEfectividadAccionesTratamiento(idEmpresa)
            drpEfectividad.DataSource = dsEfectividad
            drpEfectividad.DataValueField = dsEfectividad.TblEfectividadTratamiento.idEfectividadColumn.ColumnName
            drpEfectividad.DataTextField = dsEfectividad.TblEfectividadTratamiento.EfectividadColumn.ColumnName
            drpEfectividad.DataBind()
            ' The empty item lets a row show no rating, and its empty SelectedValue is what
            ' btnGuardar_Click treats as no choice.
            WebCambios.adicionaVacioADropDown(drpEfectividad)

            If Not txtIdEfectividad.Text = "" Then
                ' If the stored id is not in the list, the exception is ignored and the dropdown
                ' keeps its default item.
                Try

                    drpEfectividad.SelectedValue = txtIdEfectividad.Text

                Catch ex As Exception

                End Try
            End If
            Dim lblSi As Label = e.Row.FindControl("lblSi")
            Dim lblTerminado As Label = e.Row.FindControl("lblTerminado")
            ' lblSi holds the text of a Boolean, so only "True" shows the localized yes and
            ' anything else shows no.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim servicio As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim drpEfectividad As DropDownList

        Dim Fila As Integer
        Dim dsPlanMejoramientoAuditoria As DsPlanMejoramientoAuditoria
        Dim gvr As GridViewRow
        Dim idEfectividad As Label
        Dim lblIdCapitulo As Label
        Try
            dsPlanMejoramientoAuditoria = New DsPlanMejoramientoAuditoria

            For Each gvr In gvListaCapitulos.Rows
                If gvr.RowType = DataControlRowType.DataRow Then
                    'Trae el combo 
                    drpEfectividad = CType(gvr.FindControl("drpEfectividad"), DropDownList)
                    idEfectividad = CType(gvr.FindControl("lblIdEfectividad"), Label)
                    lblIdCapitulo = CType(gvr.FindControl("lblIdCapitulo"), Label)

                    ' A row is saved when either side holds a value. For example, with no
                    ' selection and a stored id of 3, the row is saved with idEfectividad 0, while
                    ' a selection of "2" saves 2.
                    If drpEfectividad.SelectedValue <> "" Or idEfectividad.Text <> 0 Then
                        ' The new row is appended and then addressed by Fila, which counts only
                        ' the rows added so far. It starts at 0, so it always points at the row
                        ' just added.
                        dsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoria.AddTblPlanMejoramientoAuditoriaRow(dsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoria.NewTblPlanMejoramientoAuditoriaRow)
                        dsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoria(Fila).idCapitulo = lblIdCapitulo.Text
                        dsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoria(Fila).idEfectividad = If(drpEfectividad.SelectedValue = "", 0, CInt(drpEfectividad.SelectedValue))
                        dsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoria(Fila).idPlanAuditoria = lblIdPlanAuditoria.Text
                        Fila = Fila + 1
                    End If
                End If
            Next


            servicio.GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(dsPlanMejoramientoAuditoria)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True

        Catch errorLN As ExceptionLogicaNegocio

            ' On a business error the page shows the errors and hides Volver. It then exits before
            ' rebinding, so the user's choices stay on screen.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(errorLN)
            btnVolver.Visible = False
            btnGuardar.Visible = True

            Exit Sub
        End Try
        ' This is reached only after a successful save, and it rebinds the grid so the saved
        ' ratings show.
        consultarCapitulosParaEjecucionSeguimiento(idEmpresa, idPlanAuditoria)
    End Sub

    Protected Sub gvListaCapitulos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCapitulos.RowCommand
        Dim index As Integer
        Try
            If e.CommandName = "VERACCIONES" Then
                ' The command argument is sent as IdPlanMejoramientoAuditoria, not used as a row
                ' position.
                index = e.CommandArgument

                Response.Redirect("SeleccionarEstadoAccionMejCumplNormas.aspx?IdPlanMejoramientoAuditoria=" & index & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ErrorLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ErrorLN)
        End Try
    End Sub


    Protected Sub btnEstadisticasAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstadisticasAT.Click

        ' Both ids come from the fields that Page_Load restores from the labels.
        Response.Redirect("VerEstadisticasEstadoAccionesCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PasosPlanMejoramientoCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

End Class
