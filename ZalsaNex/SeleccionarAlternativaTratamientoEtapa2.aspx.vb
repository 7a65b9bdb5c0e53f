Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports System.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.Configuracion


''' <summary>
''' Code-behind for a page that works in two modes on the threats of one risk study. In grid mode it
''' lists the threats, lets the user tick which ones are selected, and saves that selection. In edit
''' mode, reached with an IdEstudioAmenaza in the query string, it shows a check list of treatment
''' alternatives for that one threat and saves them.
''' </summary>
Public Class SeleccionarAlternativaTratamientoEtapa2
    Inherits BasePage


    ''' <summary>
    ''' Fields are not kept between requests, so Page_Load copies the company and study ids back
    ''' from the hidden labels lblIdEmpresa and lblIdEstudio on every request, including postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' Set from the query string on the first load and from lblIdEstudioAmenaza in
    ''' btnGuardarAlternativa_Click. LlenarAlternativasTratamiento reads it, so it must be assigned
    ''' before that call.
    ''' </summary>
    Private idEstudioAmenaza As Integer
    ''' <summary>
    ''' Only obtenerNombreEmpresaAndEstudio sets this to True, when the study is not finished, and
    ''' LlenarListaAmenazas passes it on. On a postback it starts as False, so button handlers that
    ''' reload the grid pass False unless the profile check changes nothing else.
    ''' </summary>
    Private actualizarEstado As Boolean

    ''' <summary>
    ''' Carga la pagina y verifica si trae algun item seleccionado
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request and shown again only by the catch blocks of
        ' the save handlers.
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            ' Request returns a string that is converted implicitly to Integer, so a non-numeric
            ' value throws an invalid cast exception here.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' The study is loaded before the grid so that actualizarEstado is already set when
                ' LlenarListaAmenazas reads it.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarListaAmenazas(idEmpresa, idEstudio)
            End If
            ' The presence of IdEstudioAmenaza switches to edit mode. It shows the alternatives
            ' list and its save button, and hides the grid-level save and back buttons;
            ' btnCancelarAlternativa_Click reverses these toggles.
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                chkAlternativa.Visible = True
                btnGuardarAlternativa.Visible = True
                lblDescripcionAmenaza.Visible = True
                btnGuardar.Visible = False
                btnVolver.Visible = False

                idEstudioAmenaza = Request("IdEstudioAmenaza")
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                ' ConsultarIdentificadores writes the study and company ids of the stored threat
                ' into the labels, and the next two lines read them back into the fields.
                ConsultarIdentificadores(idEstudioAmenaza)
                idEstudio = lblIdEstudio.Text
                idEmpresa = lblIdEmpresa.Text
                LlenarListaAmenazas(idEmpresa, idEstudio)
                LlenarAlternativasTratamiento(idEmpresa)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' These assignments run in both modes and replace what ConsultarIdentificadores wrote,
            ' so the labels end up holding the query-string ids. A missing key leaves the label
            ' empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

            End If

        ' The empty check avoids converting "" to Integer when the page was opened without ids.
        If (Not lblIdEmpresa.Text = "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (Not lblIdEstudio.Text = "") Then
            idEstudio = lblIdEstudio.Text
        End If

    End Sub

    ''' <summary>
    ''' Only the first row of the result is read. An id with no stored row makes the index access
    ''' throw.
    ''' </summary>
    Private Sub ConsultarIdentificadores(ByVal idEstudioAmenaza As Integer)
        Dim daoAmenaza As ISistemaGestionRiesgosEtapaDos
        daoAmenaza = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim EstudioAmenaza As DsEstudioAmenaza

        EstudioAmenaza = daoAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        lblIdEstudio.Text = EstudioAmenaza.TblEstudioAmenaza(0).idEstudio
        lblIdEmpresa.Text = EstudioAmenaza.TblEstudioAmenaza(0).idEmpresa
        ' Builds the heading as the localized threat label, a colon, two spaces, then id and
        ' description joined by a dash. For example, id 12 with "Incendio" gives "…:
        ' 12-Incendio".
        lblDescripcionAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & EstudioAmenaza.TblEstudioAmenaza(0).idAmenaza & "-" & EstudioAmenaza.TblEstudioAmenaza(0).descripcionAmenaza
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de empresa y estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim daoAmenaza As ISistemaGestionRiesgosEtapaUno
        Dim dsDatosEstudio As Com.Alvozo.LogicaNegocio.DsEstudio

        daoAmenaza = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsDatosEstudio = daoAmenaza.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsDatosEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio.Item(0).nombreEmpresa
        ' The flag is only ever raised here, never lowered, so a True from an earlier call in the
        ' same request survives.
        If dsDatosEstudio.TblEstudio.Item(0).terminado = False Then
            actualizarEstado = True

        End If


    End Sub

    ''' <summary>
    ''' Llena las alternativas de tratamiento del estudio
    ''' </summary>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    Private Sub LlenarAlternativasTratamiento(ByVal idEmpresa As Integer)

        ' The cancel button is shown whenever the alternatives list is filled, so the user can
        ' return to grid mode.
        btnCancelarAlternativa.Visible = True
        Dim daoElementos As IConfiguracionElementoSGR
        Dim dsAlternativas As DsAlternativaTratamiento
        Dim controlDaoAltrenativaTratamiento As ISistemaGestionRiesgosEtapaDos
        Dim dsAlternativasAmenaza As DsEstudioAmenazaAlternativa

        daoElementos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        controlDaoAltrenativaTratamiento = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' The alternatives offered are those configured for the company, not only those already
        ' linked to the threat.
        dsAlternativas = daoElementos.ConsultarAlternativaTratamiento(idEmpresa)

        chkAlternativa.DataSource = dsAlternativas
        ' Each item's value is the alternative id and its text is the alternative name. The
        ' pre-selection loop and the save handler both rely on the value being the id.
        chkAlternativa.DataValueField = dsAlternativas.TblAlternativaTratamiento.idAlternativaColumn.ColumnName
        chkAlternativa.DataTextField = dsAlternativas.TblAlternativaTratamiento.AlternativaColumn.ColumnName
        chkAlternativa.DataBind()
        ' This reads the field idEstudioAmenaza, not a parameter, so the field must hold the
        ' threat being edited.
        dsAlternativasAmenaza = controlDaoAltrenativaTratamiento.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)

        If dsAlternativasAmenaza.TblEstudioAmenazaAlternativa.Count > 0 Then
            Dim li As ListItem
            Dim rowAlternativas As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow
            ' Every list item is compared with every saved row and ticked on any id match. A
            ' comparison that throws for an item is swallowed, and that item is left unticked
            ' while the loop goes on.
            For Each li In chkAlternativa.Items
                Try
                    For Each rowAlternativas In dsAlternativasAmenaza.TblEstudioAmenazaAlternativa
                        If rowAlternativas.idAlternativa = li.Value Then
                            li.Selected = True
                        End If
                    Next
                Catch ex As Exception

                End Try
            Next
        Else
            ' Marks that the threat has no saved alternatives yet.
            lblAlternativa.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Llena lista de amenazas
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idEstudio">Identificador del Estudio</param>
    Private Sub LlenarListaAmenazas(ByVal idEmpresa As Integer, ByVal idEstudio As Integer)

        Dim daoAmenaza As ISistemaGestionRiesgosEtapaDos
        Dim dsAmenazas As DsEstudioAmenaza
        Dim datosSesion As Sesion
        daoAmenaza = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Users with profile 6 always send False. For any other profile, both branches leave
        ' actualizarEstado as it was, so the value set by obtenerNombreEmpresaAndEstudio is passed
        ' through.
        If datosSesion.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        dsAmenazas = daoAmenaza.ConsultarAmenazasAndRiesgoInherentePorEstudio(idEmpresa, idEstudio, actualizarEstado)

        gvListaAmenazas.DataSource = dsAmenazas
        ' The header is set by column position, so reordering the grid's columns would relabel the
        ' wrong one.
        gvListaAmenazas.Columns(6).HeaderText = GetGlobalResourceObject("Idioma", "lblAlternativaManejo") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvListaAmenazas.DataBind()
        gvListaAmenazas.Visible = True
    End Sub
    Protected Sub gvListaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim row As GridViewRow
            Dim lblO As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim colorRiesgo As String = lblO.Text
            ' The hidden lblColor value colours the third cell. Any value other than the four
            ' listed leaves the cell's default colours.
            Select Case colorRiesgo
                Case "rojo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Red
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black
                Case "amarillo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(2).BackColor = Drawing.Color.Orange
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black
                Case "verde"
                    e.Row.Cells(2).BackColor = Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = Drawing.Color.White
            End Select
            Dim row2 As GridViewRow
            ' The naming container of a cell is the row itself, so the lookup behaves the same as
            ' searching e.Row.
            row = e.Row.Cells(3).NamingContainer
            row2 = e.Row.Cells(4).NamingContainer
            Dim chkBoxSeleccionar As CheckBox
            chkBoxSeleccionar = row.FindControl("chkAmenaza")
            Dim lblValorRiesgo As Label
            Dim lblSeleccion As Label
            lblValorRiesgo = CType(e.Row.FindControl("lblValorRiesgo"), Label)
            lblSeleccion = CType(e.Row.FindControl("lblSeleccion"), Label)
            ' Only rows whose lblValorRiesgo is "1" get a visible checkbox reflecting the stored
            ' selection: "False" unticks it and any other text ticks it. All other rows are forced
            ' to ticked without changing their visibility here.
            If lblValorRiesgo.Text = "1" Then
                chkBoxSeleccionar.Visible = True
                If lblSeleccion.Text = "False" Then
                    chkBoxSeleccionar.Checked = False
                Else
                    chkBoxSeleccionar.Checked = True
                End If

            Else
                chkBoxSeleccionar.Checked = True
            End If

            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            ' The stored boolean text is compared with "True" and replaced by the localized yes or
            ' no.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim daoControlEstudioAmenaza As ISistemaGestionRiesgosEtapaDos
        daoControlEstudioAmenaza = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' Exactly one row is added per grid data row, whatever the checkbox state. Because of
        ' this, contador always equals the index of the row just added, and the indexed
        ' assignments below hit the new row.
        Dim dsAmenazas As New DsEstudioAmenaza
        Dim contador As Integer = 0
        For Each row As GridViewRow In gvListaAmenazas.Rows()
            If row.RowType = DataControlRowType.DataRow Then


                Dim chkBoxSeleccionar As CheckBox = CType(row.FindControl("chkAmenaza"), CheckBox)
                Dim lblSelct As Label = CType(row.FindControl("lblSeleccion"), Label)
                Dim lblalt As Label = CType(row.FindControl("lblAlternativa"), Label)
                Dim lblId As Label = CType(row.FindControl("lblIdEstudioAmenaza"), Label)
                If chkBoxSeleccionar.Checked Then
                    dsAmenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsAmenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    dsAmenazas.TblEstudioAmenaza(contador).idEstudioAmenaza = lblId.Text
                    dsAmenazas.TblEstudioAmenaza(contador).seleccion = chkBoxSeleccionar.Checked
                    dsAmenazas.TblEstudioAmenaza(contador).idEstudio = lblIdEstudio.Text
                End If
                ' This branch differs from the one above only in storing a False selection.
                ' Unticked threats are therefore sent too, so the save receives the full state of
                ' the grid.
                If chkBoxSeleccionar.Checked = False Then
                    dsAmenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsAmenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    dsAmenazas.TblEstudioAmenaza(contador).idEstudioAmenaza = lblId.Text
                    dsAmenazas.TblEstudioAmenaza(contador).seleccion = chkBoxSeleccionar.Checked
                    dsAmenazas.TblEstudioAmenaza(contador).idEstudio = lblIdEstudio.Text
                End If

                contador = contador + 1
            End If

        Next

        Try

            Dim daoAmenaza As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaControl
            Dim resultado As Data.DataSet
            ' Uses the concrete data-access class directly rather than the service locator. It
            ' returns the rows listed as scenarios without threats for the company and study.
            resultado = daoAmenaza.EscenariosSinAmenazas(lblIdEmpresa.Text, lblIdEstudio.Text)
            If resultado.Tables(0).Rows.Count > 0 Then

                Dim escenarios As String = ""
                ' Joins the idAmenaza values with a trailing dash and then cuts the last
                ' character. For example, ids 3 and 7 give "3-7-" and then "3-7". The string is
                ' never empty here because at least one row exists.
                For Each riesgos As Data.DataRow In resultado.Tables(0).Rows
                    escenarios = escenarios & riesgos("idAmenaza") & "-"
                Next
                lblEscenarioSinAmenaza.Text = GetGlobalResourceObject("Idioma", "lblEscenarioSinAmenaza") & Left(escenarios, escenarios.Length - 1)
                lblEscenarioSinAmenaza.Visible = True
            End If
            ' The selection is saved after the scenario message is prepared. ValidaSeleccion then
            ' runs on the data as it stands after the save.
            daoControlEstudioAmenaza.GuardarSeleccionAmenazas(dsAmenazas)
            ValidaSeleccion()
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True
            btnGuardarAlternativa.Visible = False
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnGuardarAlternativa.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Graba alternativa de tratamiento de amenazas
    ''' </summary>
    Protected Sub btnGuardarAlternativa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarAlternativa.Click

        Dim daoAmenaza As ISistemaGestionRiesgosEtapaDos
        daoAmenaza = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsAlternativa As New DsEstudioAmenazaAlternativa
        Dim cont As Integer = 0
        Dim idAlternativaTratamiento As Integer
        ' Restored from the hidden label because the field is empty on this postback.
        idEstudioAmenaza = lblIdEstudioAmenaza.Text


        ' One row is added for every list item, selected or not. The index cont therefore matches
        ' the new row, and unselected alternatives are sent with seleccion False.
        For Each li As ListItem In chkAlternativa.Items
            dsAlternativa.TblEstudioAmenazaAlternativa.AddTblEstudioAmenazaAlternativaRow(dsAlternativa.TblEstudioAmenazaAlternativa.NewTblEstudioAmenazaAlternativaRow)
            If li.Selected = True Then
                idAlternativaTratamiento = li.Value
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idEstudioAmenaza = idEstudioAmenaza
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idAlternativa = idAlternativaTratamiento
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).seleccion = li.Selected
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idEstudio = lblIdEstudio.Text
            Else
                idAlternativaTratamiento = li.Value
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idEstudioAmenaza = idEstudioAmenaza
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idAlternativa = idAlternativaTratamiento
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).seleccion = li.Selected
                dsAlternativa.TblEstudioAmenazaAlternativa(cont).idEstudio = lblIdEstudio.Text
            End If
            cont = cont + 1
        Next

        Try
            daoAmenaza.GuardarAlternativaTratamientoAmenaza(dsAlternativa)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardarAlternativa.Visible = False
            btnCancelarAlternativa.Visible = True
            btnGuardar.Visible = False
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardarAlternativa.Visible = True
            ' On failure the handler returns before the grid is reloaded, so the page stays in
            ' edit mode with the save button visible.
            Exit Sub
        End Try

        ' The reload passes the ids restored in Page_Load so the grid shows the updated data.
        LlenarListaAmenazas(idEmpresa, idEstudio)
    End Sub

    ''' <summary>
    ''' Valida que esten seleccionadas todas las amenazas
    ''' </summary>
    Private Sub ValidaSeleccion()

        ' This two-argument query, on the concrete class, decides whether lblSinRiesgo is shown.
        Dim controlDaoAmenaza As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenaza
        Dim dsAmenazasRiesgo As DsEstudioAmenaza = controlDaoAmenaza.ConsultarAmenazasAndRiesgoInherentePorEstudio(idEmpresa, idEstudio)
        Dim ameNoSeleccionadas As Integer = 0
        Dim CantiAmenazas As Integer = dsAmenazasRiesgo.Tables(0).Rows.Count
        For Each row As Data.DataRow In dsAmenazasRiesgo.Tables(0).Rows
            ' Any threat with inherent risk above 1 hides the label at once. Threats at exactly 1
            ' that are not selected are counted.
            If row.Item("riesgoInherente") > 1 Then
                lblSinRiesgo.Visible = False
                Exit Sub
            ElseIf row.Item("riesgoInherente") = 1 And Not row.Item("seleccion") Then
                ameNoSeleccionadas = ameNoSeleccionadas + 1
            End If
        Next
        ' The label shows only when every row was counted. For example, three rows all at risk 1
        ' and unselected give 3 = 3 and show it, while one selected gives 2 ≠ 3 and hides it. An
        ' empty result gives 0 = 0 and shows it.
        lblSinRiesgo.Visible = ameNoSeleccionadas = CantiAmenazas
    End Sub

    ''' <summary>
    ''' Redirecciona a pagina de ValorarRiesgosPotenciales.aspx
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the fields that Page_Load restored from the hidden labels.
        Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    ''' <summary>
    ''' Redirecciona a la pagina de edicion de seleccion de amenazas
    ''' </summary>
    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        lblEscenarioSinAmenaza.Visible = False
        If e.CommandName = "EDITAR" Then
            ' The command argument is the threat's id. Redirecting to this same page with it opens
            ' edit mode for that threat.
            Response.Redirect("SeleccionarAlternativaTratamientoEtapa2.aspx?IdEstudioAmenaza=" & e.CommandArgument & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' Cancela la seleccion de amenaza
    ''' </summary>
    Protected Sub btnCancelarAlternativa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelarAlternativa.Click

        ' The grid is reloaded and the controls return to grid mode, reversing the toggles made by
        ' the edit branch of Page_Load; the reports button is also made visible.
        LlenarListaAmenazas(idEmpresa, idEstudio)
        lblEscenarioSinAmenaza.Visible = False
        lblDescripcionAmenaza.Visible = False
        chkAlternativa.Visible = False
        btnCancelarAlternativa.Visible = False
        btnGuardarAlternativa.Visible = False
        btnReportes.Visible = True
        btnVolver.Visible = True
        btnGuardar.Visible = True
    End Sub

    ''' <summary>
    ''' Redirecciona la reportes de seleccion de amenazas
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportes.Click
        lblEscenarioSinAmenaza.Visible = False
        ' Passes the restored company and study ids to the report page.
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazasEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
