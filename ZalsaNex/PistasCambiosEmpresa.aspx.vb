Imports Com.Alvozo

''' <summary>
''' Lets a user filter the recorded changes of one company by table, operation type, date range and
''' users, and shows the matches in a paged grid or passes the same filters to a report page.
''' </summary>
Public Class PistasCambiosEmpresa
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt empty on every request, so Page_Load copies these three values back
    ''' from label text that survives postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcionPorFecha As Boolean
    Dim opcionPorUsuario As Boolean

#Region "Page Load"

    ''' <summary>
    ''' On the first request only, the company id is read from the query or form value IdEmpresa,
    ''' its name and users are loaded, and the id is kept in lblIdEmpresa. On every request the
    ''' fields are then restored from the labels, and "True"/"False" label text converts implicitly
    ''' to Boolean. For example, after rbnPorPeriodo was checked, lblOpcionPorFecha.Text holds
    ''' "True", so opcionPorFecha becomes True here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            idEmpresa = Request("IdEmpresa")
            CargarNombreEmpresa(idEmpresa)
            CargarUsuarios(idEmpresa)
            lblIdEmpresa.Text = idEmpresa
        End If
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (lblOpcionPorFecha.Text <> "") Then
            opcionPorFecha = lblOpcionPorFecha.Text
        End If
        If (lblOpcionPorUsuario.Text <> "") Then
            opcionPorUsuario = lblOpcionPorUsuario.Text
        End If
        ' Runs on every load, postbacks included, after the fields are restored.
        habilitarControles()
    End Sub

    ''' <summary>
    ''' Returns the ControlesExcluidosReadOnly collection inherited from BasePage. For a session
    ''' whose profile id is 6, it first adds the filter lists, the search and report buttons and
    ''' both option radio buttons to it. The function declares no return type, so it returns Object.
    ''' </summary>
    Public Function habilitarControles()

        '   Sesion
        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If (sesionActual.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(drpCriterios)
            ControlesExcluidosReadOnly.Add(drpElementos)
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(btnReporte)
            ControlesExcluidosReadOnly.Add(rbnPorPeriodo)
            ControlesExcluidosReadOnly.Add(rbnPorUsuario)
        End If

        Return ControlesExcluidosReadOnly
    End Function

#End Region

#Region "Métodos Generales"

    ''' <summary>
    ''' Gets the company configuration service from the service locator and shows the name from the
    ''' first company row that it returns for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim servNegocios As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servNegocios = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = servNegocios.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Binds the user list box so that each item shows the user's full name and carries the user id
    ''' as its value. The selected values are later joined into the id list sent with a search or
    ''' report.
    ''' </summary>
    Private Sub CargarUsuarios(ByVal idEmpresa As Integer)
        Dim servNegocios As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servNegocios = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dsUsuario As LogicaNegocio.DsUsuario
        dsUsuario = servNegocios.ConsultarUsuarioPoridEmpresa(idEmpresa)

        lsbUsuario.DataSource = dsUsuario
        lsbUsuario.DataTextField = dsUsuario.TblUsuario.nombreCompletoUsuarioColumn.ColumnName
        lsbUsuario.DataValueField = dsUsuario.TblUsuario.idUsuarioColumn.ColumnName
        lsbUsuario.DataBind()

    End Sub

#End Region

#Region "Click Buttons"

    ''' <summary>
    ''' Goes back with the company id restored in Page_Load and a fixed opcion value of 0.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("RastrosCambiosBD.aspx?IdEmpresa=" & idEmpresa & "&opcion=" & 0)
    End Sub

    ''' <summary>
    ''' The search runs only when every enabled validator has passed, including cvDe and cvHasta.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        'Realizar la busqueda con los criterios seleccionados.
        If Page.IsValid Then
            ConsultarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row criteria DataSet from the current filters and checks the date range. It
    ''' asks the audit service for matching changes, gives the result columns localized names and
    ''' binds them to gvResultados.
    ''' </summary>
    Private Sub ConsultarCambios()

        ' Clears messages that an earlier request may have left visible.
        lblRangoFechaNoValido.Visible = False
        lblFechaNoValida.Visible = False
        lblNoResultados.Visible = False

        Dim de As Date
        Dim hasta As Date

        Dim dsConsultaCambios As New LogicaNegocio.DsConsultaCambios
        ' The criteria table needs exactly one row, so that every TblConsultaCambios(0) access
        ' below refers to it.
        dsConsultaCambios.TblConsultaCambios.AddTblConsultaCambiosRow(dsConsultaCambios.TblConsultaCambios.NewTblConsultaCambiosRow)

        Dim pistasAuditoria As LogicaNegocio.Configuracion.IPistasAuditoria
        Dim datosCambios As DataSet

        Dim elemento As String = drpElementos.SelectedValue
        dsConsultaCambios.TblConsultaCambios(0).nombreTabla = elemento
        dsConsultaCambios.TblConsultaCambios(0).idEmpresa = idEmpresa

        ' The operation type is stored only when an item is selected. Otherwise that column of the
        ' criteria row is left unset.
        If (drpCriterios.SelectedIndex > -1) Then
            Dim tipoOperacion As String = drpCriterios.SelectedValue
            dsConsultaCambios.TblConsultaCambios(0).tipoOperacion = tipoOperacion
        End If

        dsConsultaCambios.TblConsultaCambios(0).opcionPorFecha = opcionPorFecha

        ' The start date is optional. When it is empty, de keeps the default Date value, which is
        ' earlier than any parsed date, so the range check below cannot fail.
        If (opcionPorFecha) Then
            If (txtDe.Text <> "") Then
                de = WebCambios.ObtenerCadenaComoFechaSinHora(txtDe.Text)
                dsConsultaCambios.TblConsultaCambios(0).fechaDe = de
            End If
            If (txtHasta.Text <> "") Then
                hasta = WebCambios.ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                ' Both dates are parsed without a time part, so an end date equal to today passes
                ' and only a future date is rejected.
                If (hasta > Date.Today) Then
                    lblFechaNoValida.Visible = True
                    lblRangoFechaNoValido.Visible = False
                    Return
                End If
                ' For example, from 10/05 to 01/05 fails this check. The global resource text is
                ' formatted with both dates and shown, and the search stops.
                If (de > hasta) Then
                    lblRangoFechaNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), de, hasta)
                    lblRangoFechaNoValido.Visible = True
                    lblFechaNoValida.Visible = False
                    Return
                End If
                dsConsultaCambios.TblConsultaCambios(0).fechaHasta = hasta
            End If
        End If

        dsConsultaCambios.TblConsultaCambios(0).opcionPorUsuario = opcionPorUsuario
        ' Builds a parenthesized list of the selected ids. If ids 12 and 15 are selected, usuarios
        ' goes from " " to " 12, 15, ". LastIndexOf points at the final comma, Substring keeps "
        ' 12, 15", and the stored value is "( 12, 15)".
        If (opcionPorUsuario) Then
            Dim cadenaUsuarios As String
            Dim usuarios As String = " "
            Dim contador As Integer
            cadenaUsuarios = "("

            For i As Integer = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    usuarios = usuarios + lsbUsuario.Items(i).Value + ", "
                End If
            Next
            contador = usuarios.LastIndexOf(",")
            cadenaUsuarios = cadenaUsuarios + usuarios.Substring(0, contador) + ")"
            dsConsultaCambios.TblConsultaCambios(0).idsUsuarios = cadenaUsuarios
        End If
        pistasAuditoria = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.PistasAuditoria), LogicaNegocio.Configuracion.IPistasAuditoria)
        datosCambios = pistasAuditoria.ConsultarCambiosEnTabla(dsConsultaCambios)

        ' Each column is renamed to the text of the page's local resource entry keyed by its
        ' original name, so the grid headers show that localized text.
        If (datosCambios.Tables(0).Rows.Count > 0) Then
            For Each columna As System.Data.DataColumn In datosCambios.Tables(0).Columns
                columna.ColumnName = CType(GetLocalResourceObject(columna.ColumnName), String)

            Next
            gvResultados.DataSource = datosCambios.Tables(0)
            gvResultados.DataBind()
            gvResultados.Focus()
            lblNoResultados.Visible = False
            gvResultados.Visible = True
        Else
            lblNoResultados.Visible = True
            gvResultados.Visible = False
        End If

    End Sub

#End Region

#Region "Page Index Changing"

    ''' <summary>
    ''' The grid keeps no data between requests. The new page index is set first, and then the whole
    ''' query is built and run again, so the rebind shows the requested page with the filters as
    ''' they are now.
    ''' </summary>
    Protected Sub gvResultados_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvResultados.PageIndexChanging
        gvResultados.PageIndex = e.NewPageIndex
        Dim de As Date
        Dim hasta As Date

        Dim dsConsultaCambios As New LogicaNegocio.DsConsultaCambios
        dsConsultaCambios.TblConsultaCambios.AddTblConsultaCambiosRow(dsConsultaCambios.TblConsultaCambios.NewTblConsultaCambiosRow)

        Dim pistasAuditoria As LogicaNegocio.Configuracion.IPistasAuditoria
        Dim datosCambios As DataSet

        Dim elemento As String = drpElementos.SelectedValue
        dsConsultaCambios.TblConsultaCambios(0).nombreTabla = elemento
        dsConsultaCambios.TblConsultaCambios(0).idEmpresa = idEmpresa

        If (drpCriterios.SelectedIndex > -1) Then
            Dim tipoOperacion As String = drpCriterios.SelectedValue
            dsConsultaCambios.TblConsultaCambios(0).tipoOperacion = tipoOperacion
        End If

        dsConsultaCambios.TblConsultaCambios(0).opcionPorFecha = opcionPorFecha

        If (opcionPorFecha) Then
            If (txtDe.Text <> "") Then
                de = WebCambios.ObtenerCadenaComoFechaSinHora(txtDe.Text)
                dsConsultaCambios.TblConsultaCambios(0).fechaDe = de
            End If
            If (txtHasta.Text <> "") Then
                hasta = WebCambios.ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                If (hasta > Date.Today) Then
                    lblFechaNoValida.Visible = True
                    lblRangoFechaNoValido.Visible = False
                    Return
                End If
                If (de > hasta) Then
                    lblRangoFechaNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), de, hasta)
                    lblRangoFechaNoValido.Visible = True
                    lblFechaNoValida.Visible = False
                    Return
                End If
                dsConsultaCambios.TblConsultaCambios(0).fechaHasta = hasta
            End If
        End If

        dsConsultaCambios.TblConsultaCambios(0).opcionPorUsuario = opcionPorUsuario
        If (opcionPorUsuario) Then
            Dim cadenaUsuarios As String
            Dim usuarios As String = " "
            Dim contador As Integer
            cadenaUsuarios = "("

            For i As Integer = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    usuarios = usuarios + lsbUsuario.Items(i).Value + ", "
                End If
            Next
            contador = usuarios.LastIndexOf(",")
            ' With no user selected there is no comma, so the paging request ends here and the
            ' grid is not rebound.
            If contador < 0 Then Return
            cadenaUsuarios = cadenaUsuarios + usuarios.Substring(0, contador) + ")"
            dsConsultaCambios.TblConsultaCambios(0).idsUsuarios = cadenaUsuarios
        End If

        pistasAuditoria = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.PistasAuditoria), LogicaNegocio.Configuracion.IPistasAuditoria)
        datosCambios = pistasAuditoria.ConsultarCambiosEnTabla(dsConsultaCambios)

        If (datosCambios.Tables(0).Rows.Count > 0) Then
            For Each columna As System.Data.DataColumn In datosCambios.Tables(0).Columns
                columna.ColumnName = CType(GetLocalResourceObject(columna.ColumnName), String)

            Next
            gvResultados.DataSource = datosCambios.Tables(0)
            gvResultados.DataBind()
            gvResultados.Focus()
            lblNoResultados.Visible = False
            gvResultados.Visible = True
        Else
            lblNoResultados.Visible = True
            gvResultados.Visible = False
            ' Unlike the search button path, paging also moves focus to the no-results message.
            lblNoResultados.Focus()
        End If

    End Sub

#End Region

#Region "Custom Validate"

    ''' <summary>
    ''' Both date validators use the same date-only check, and their results feed the Page.IsValid
    ''' test in btnAceptar_Click.
    ''' </summary>
    Protected Sub cvDe_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDe.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub cvHasta_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvHasta.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

#End Region

#Region "Checked Changed"

    ''' <summary>
    ''' Enables the date boxes and their required validators. The flag is written to the label as
    ''' "True", so Page_Load restores it on later postbacks.
    ''' </summary>
    Protected Sub rbnPorPeriodo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnPorPeriodo.CheckedChanged
        txtDe.Enabled = True
        txtHasta.Enabled = True
        rfvDe.Enabled = True
        rfvHasta.Enabled = True
        opcionPorFecha = True
        lblOpcionPorFecha.Text = opcionPorFecha
        lblNoResultados.Visible = False


    End Sub

    ''' <summary>
    ''' Enables the user list and its required validator, and keeps the flag in its label for later
    ''' postbacks.
    ''' </summary>
    Protected Sub rbnPorUsuario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnPorUsuario.CheckedChanged
        lsbUsuario.Enabled = True
        opcionPorUsuario = True
        lblOpcionPorUsuario.Text = opcionPorUsuario
        rfvUsuario.Enabled = True
        lblNoResultados.Visible = False

    End Sub

#End Region

#Region "Botón Cancelar"

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL was stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

#End Region

#Region "Botón Exportar"

    ''' <summary>
    ''' Repeats the date and user checks of the search without building the criteria DataSet. It
    ''' then passes the filters to the report page as query string values.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Dim cadenaUsuarios As String = ""

        Dim tabla As String = drpElementos.SelectedValue
        ' SelectedValue is an empty string when nothing is selected, so the report receives an
        ' empty operation type in that case.
        Dim tipoOperacion As String = drpCriterios.SelectedValue
        ' When the date option is off or a box is empty, the date stays at the default Date value
        ' and is still sent.
        Dim fechaDe As Date
        Dim fechaHasta As Date

        If (opcionPorFecha) Then
            If (txtDe.Text <> "") Then
                fechaDe = WebCambios.ObtenerCadenaComoFechaSinHora(txtDe.Text)
            End If
            If (txtHasta.Text <> "") Then
                fechaHasta = WebCambios.ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                If (fechaHasta > Date.Today) Then
                    lblFechaNoValida.Visible = True
                    lblRangoFechaNoValido.Visible = False
                    Return
                End If
                If (fechaDe > fechaHasta) Then
                    lblRangoFechaNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), fechaDe, fechaHasta)
                    lblRangoFechaNoValido.Visible = True
                    lblFechaNoValida.Visible = False
                    Return
                End If
            End If
        End If

        If (opcionPorUsuario) Then
            Dim usuarios As String = " "
            Dim contador As Integer
            cadenaUsuarios = "("

            For i As Integer = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    usuarios = usuarios + lsbUsuario.Items(i).Value + ", "
                End If
            Next
            contador = usuarios.LastIndexOf(",")
            ' With no user selected, the report redirect is skipped.
            If contador < 0 Then Return
            cadenaUsuarios = cadenaUsuarios + usuarios.Substring(0, contador) + ")"
        End If

        ' Booleans appear as "True"/"False", and dates appear in their default string form for the
        ' current culture. The id list is sent in the same "( 12, 15)" shape that the search uses.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRastrosCambios.aspx?" _
            & "IdEmpresa=" & idEmpresa & _
            "&opcionFecha=" & opcionPorFecha & _
            "&opcionUsuario=" & opcionPorUsuario & _
            "&tabla=" & tabla & _
            "&tipoOperacion=" & tipoOperacion & _
            "&fechaDe=" & fechaDe & _
            "&fechaHasta=" & fechaHasta & _
            "&cadenaUsuarios=" & cadenaUsuarios)

    End Sub

#End Region

End Class
