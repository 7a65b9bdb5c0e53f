Imports ZalsaNex.WebCambios
Imports Com.Alvozo.LogicaNegocio.LocalizadorServicios
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio


Public Class RastrosCambiosRERO
    Inherits BasePage

    ''' <summary>
    ''' Company id for the page; fields are not kept between requests, so Page_Load copies it into
    ''' lblIdEmpresa on the first request and reads it back from that label on every postback.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Whether to filter by date range; restored in Page_Load from lblOpcionPorFecha, whose text is
    ''' "True" once rbnPorPeriodo_CheckedChanged has run, and stays False while the label is empty.
    ''' </summary>
    Private opcionPorFecha As Boolean
    ''' <summary>
    ''' Whether to filter by selected users; restored from lblOpcionPorUsuario the same way and set
    ''' by rbnPorUsuario_CheckedChanged.
    ''' </summary>
    Private opcionPorUsuario As Boolean

    ''' <summary>
    ''' Runs before the button, grid and radio event handlers of a postback, so the company id and
    ''' both filter flags are already restored from their labels when those handlers read them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            ' Taken from the query string only on the first request; the value is converted to
            ' Integer, so a missing or non-numeric IdEmpresa fails here.
            idEmpresa = Request.Item("IdEmpresa")   'Carga Id empresa
            CargarNombreEmpresa(idEmpresa)
            CargarUsuarios(idEmpresa)
            lblIdEmpresa.Text = idEmpresa

        End If
        ' An empty label leaves the field at its default (0 or False).
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (lblOpcionPorFecha.Text <> "") Then
            opcionPorFecha = lblOpcionPorFecha.Text
        End If

        If (lblOpcionPorUsuario.Text <> "") Then
            opcionPorUsuario = lblOpcionPorUsuario.Text
        End If
        habilitarControles()
    End Sub

    ''' <summary>
    ''' For session profile 6 it adds the criteria lists, the query and report buttons and both
    ''' radio buttons to the base page's ControlesExcluidosReadOnly collection; for other profiles
    ''' the collection is returned unchanged. Page_Load ignores the returned value.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = CType(Session(DATOS_SESION), Sesion)
        If (datosSesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(drpCriterios)
            ControlesExcluidosReadOnly.Add(drpElementos)
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(btnReporte)
            ControlesExcluidosReadOnly.Add(rbnPorPeriodo)
            ControlesExcluidosReadOnly.Add(rbnPorUsuario)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ' Cargar nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal idEmp As Integer)
        ' Shows the name from the first row of tblEmpresa, so an empty result makes Item(0) throw.
        Dim configEmpresa As IConfiguracionEmpresa = _
                LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresas As DsEmpresa
        Empresas = configEmpresa.CargarEmpresa(idEmp)
        lblNombreEmpresa.Text = Empresas.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    'Carga los Usuarios para la Lista de usuarios
    Private Sub CargarUsuarios(ByVal idEmpresa As Integer)
        ' Binds the list with the full name as text and the user id as value; ConsultarCambios and
        ' btnReporte_Click later join those values into the id list.
        Dim configEmpresa As IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim usuarios As DsUsuario
        usuarios = configEmpresa.ConsultarUsuarioPoridEmpresa(idEmpresa)
        lsbUsuario.DataSource = usuarios
        lsbUsuario.DataTextField = usuarios.TblUsuario.nombreCompletoUsuarioColumn.ColumnName
        lsbUsuario.DataValueField = usuarios.TblUsuario.idUsuarioColumn.ColumnName
        lsbUsuario.DataBind()
    End Sub

    ' Redirecciona al menú de mantenimiento
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the id restored from lblIdEmpresa in Page_Load.
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' Queries only when every validator on the page (cvDe, cvHasta and the required-field
        ' validators) has passed.
        If (Me.Page.IsValid) Then
            ConsultarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Fills a single criteria row (table, company, operation, date range, user ids), passes it to
    ''' the audit service, and shows the rows in gvResultados or the no-results label. All three
    ''' message labels are hidden first, so only the outcome of this run is shown.
    ''' </summary>
    Private Sub ConsultarCambios()
        Dim fechaDe As DateTime
        Dim fechaHasta As DateTime
        lblRangoFechaNoValido.Visible = False
        lblFechaNoValida.Visible = False
        lblNoResultados.Visible = False

        'Criterios de búsqueda

        Dim consultaCambios As New Com.Alvozo.LogicaNegocio.DsConsultaCambios
        ' Exactly one row is added, and every later assignment writes to Item(0).
        consultaCambios.TblConsultaCambios.AddTblConsultaCambiosRow(consultaCambios.TblConsultaCambios.NewTblConsultaCambiosRow)

        Dim piTabla As String = drpElementos.SelectedValue
        consultaCambios.TblConsultaCambios.Item(0).nombreTabla = piTabla
        consultaCambios.TblConsultaCambios.Item(0).idEmpresa = idEmpresa
        ' With nothing selected, tipoOperacion is left unset on the row.
        If drpCriterios.SelectedIndex > -1 Then
            Dim piOperacion As String = drpCriterios.SelectedValue
            consultaCambios.TblConsultaCambios.Item(0).tipoOperacion = piOperacion
        End If

        consultaCambios.TblConsultaCambios.Item(0).opcionPorFecha = opcionPorFecha

        ' A blank txtDe leaves fechaDe at DateTime.MinValue, so the range check below can never
        ' fail. fechaHasta is only stored once it passes both checks. For example, De 10/05 and
        ' Hasta 01/05 shows the formatted range message and returns without querying.
        If (opcionPorFecha) Then
            'Valida que el valor ingresado se pueda convertir a fecha - lo trata como cadena de fecha sin hora
            If txtDe.Text <> "" Then
                fechaDe = ObtenerCadenaComoFechaSinHora(txtDe.Text)
                consultaCambios.TblConsultaCambios.Item(0).fechaDe = fechaDe
            End If

            If txtHasta.Text <> "" Then
                fechaHasta = ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                'Si la fecha es mayor a la fecha actual, imprime el mensaje de fecha no válida
                If fechaHasta > Date.Today() Then
                    lblFechaNoValida.Visible = True
                    lblRangoFechaNoValido.Visible = False
                    Return
                End If
                If fechaDe > fechaHasta Then
                    lblRangoFechaNoValido.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido")), fechaDe, fechaHasta)
                    lblRangoFechaNoValido.Visible = True
                    lblFechaNoValida.Visible = False
                    Return
                End If
                consultaCambios.TblConsultaCambios.Item(0).fechaHasta = fechaHasta
            End If
        End If

        consultaCambios.TblConsultaCambios.Item(0).opcionPorUsuario = opcionPorUsuario
        If opcionPorUsuario Then
            Dim paramIdsUsuarios As String
            ' The list starts with a space and each selected id adds "value, ". For example, ids 3
            ' and 7 give " 3, 7, ", the last comma is at index 5, and the result is "( 3, 7)".
            ' With no user selected there is no comma, and the method returns without querying or
            ' showing a message.
            Dim cadenaIdsUsuarios As String = " "
            paramIdsUsuarios = "("
            'Realiza lista de Ids de los usuarios seleccionados
            For i = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    cadenaIdsUsuarios = cadenaIdsUsuarios + lsbUsuario.Items(i).Value + ", "
                End If
            Next
            'Elimina la última coma para que sea válida la expresión
            Dim indexUltimaComa As Integer = cadenaIdsUsuarios.LastIndexOf(",")
            If indexUltimaComa < 0 Then Return
            paramIdsUsuarios = paramIdsUsuarios + cadenaIdsUsuarios.Substring(0, indexUltimaComa) & ")"
            consultaCambios.TblConsultaCambios.Item(0).idsUsuarios = paramIdsUsuarios
        End If
        Dim servicioPistas As IPistasAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PistasAuditoria)
        Dim resultado As DataSet
        resultado = servicioPistas.ConsultarCambiosEnTabla(consultaCambios)

        ' Only the first table of the result is used.
        If resultado.Tables(0).Rows.Count > 0 Then
            'Cargar ayuda emergente de campo visible, a encabezados, traidos de archivos de recursos

            For Each dc As DataColumn In resultado.Tables(0).Columns
                ' Each column is renamed to the page's local resource entry keyed by its original
                ' name, so the grid headers show localized text.
                dc.ColumnName = GetLocalResourceObject(dc.ColumnName)
            Next
            gvResultados.DataSource = resultado.Tables(0)
            gvResultados.DataBind()
            gvResultados.Focus()
            lblNoResultados.Visible = False
            gvResultados.Visible = True
        Else
            lblNoResultados.Visible = True
            gvResultados.Visible = False
            lblNoResultados.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The grid data is not kept between requests, so the new page index is set first and then the
    ''' whole query is rebuilt and rebound.
    ''' </summary>
    Protected Sub gvResultados_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvResultados.PageIndexChanging
        gvResultados.PageIndex = e.NewPageIndex
        ConsultarCambios()
    End Sub

    Protected Sub cvDe_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDe.ServerValidate
        ' Both date validators apply the same check to the raw text entered.
        args.IsValid = FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub cvHasta_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvHasta.ServerValidate
        args.IsValid = FechaSinHoraEsValida(args.Value)
    End Sub

    ''' <summary>
    ''' Enables the date boxes and their required validators, and writes "True" to lblOpcionPorFecha
    ''' so Page_Load restores the date filter on later postbacks. No handler in this class sets the
    ''' flag back to False.
    ''' </summary>
    Protected Sub rbnPorPeriodo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorPeriodo.CheckedChanged
        txtDe.Enabled = True
        txtHasta.Enabled = True
        rfvDe.Enabled = True
        rfvHasta.Enabled = True
        opcionPorFecha = True
        lblOpcionPorFecha.Text = opcionPorFecha
        lblNoResultados.Visible = False
    End Sub

    ''' <summary>
    ''' Same pattern for the user filter: it enables the list and its required validator and
    ''' persists the flag in lblOpcionPorUsuario.
    ''' </summary>
    Protected Sub rbnPorUsuario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorUsuario.CheckedChanged
        lsbUsuario.Enabled = True
        opcionPorUsuario = True
        lblOpcionPorUsuario.Text = opcionPorUsuario
        rfvUsuario.Enabled = True
        lblNoResultados.Visible = False

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes to whatever URL was stored in session under "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    ''' <summary>
    ''' Repeats ConsultarCambios' date checks and id-list building, but instead of calling the audit
    ''' service it hands the criteria to the report page in the query string.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Dim fechaDe As DateTime
        Dim fechaHasta As DateTime
        Dim opcionUsuario As String = ""

        'Criterios de búsqueda
        Dim piTabla As String = drpElementos.SelectedValue
        Dim piOperacion As String = drpCriterios.SelectedValue

        ' Dates that were not entered, or were skipped because the date filter is off, keep their
        ' DateTime.MinValue default and are still appended to the URL.
        If opcionPorFecha Then
            'Valida que el valor ingresado se pueda convertir a fecha - lo trata como cadena de fecha sin hora
            If txtDe.Text <> "" Then
                fechaDe = ObtenerCadenaComoFechaSinHora(txtDe.Text)
            End If

            If txtHasta.Text <> "" Then
                fechaHasta = ObtenerCadenaComoFechaSinHora(txtHasta.Text)
                'Si la fecha es mayor a la fecha actual, imprime el mensaje de fecha no válida
                If fechaHasta > Date.Today() Then
                    lblFechaNoValida.Visible = True
                    lblRangoFechaNoValido.Visible = False
                    Return
                End If
                If fechaDe > fechaHasta Then
                    lblRangoFechaNoValido.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido")), fechaDe, fechaHasta)
                    lblRangoFechaNoValido.Visible = True
                    lblFechaNoValida.Visible = False
                    Return
                End If
            End If
        End If
        If opcionPorUsuario Then
            Dim cadenaIdsUsuarios As String = " "
            opcionUsuario = "("
            'Realiza lista de Ids de los usuarios seleccionados
            For i = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    cadenaIdsUsuarios = cadenaIdsUsuarios + lsbUsuario.Items(i).Value + ", "
                End If
            Next
            'Elimina la última coma para que sea válida la expresión
            Dim indexUltimaComa As Integer = cadenaIdsUsuarios.LastIndexOf(",")
            ' As in ConsultarCambios, no selected user means no comma, and the method returns
            ' without redirecting.
            If indexUltimaComa < 0 Then Return
            opcionUsuario = opcionUsuario & cadenaIdsUsuarios.Substring(0, indexUltimaComa) & ")"
        End If

        ' The & operator turns the Booleans into "True"/"False" and the dates into current-culture
        ' text, and none of the values is URL-encoded.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRastrosCambios.aspx?IdEmpresa=" & idEmpresa & "&opcionFecha=" & opcionPorFecha & "&opcionUsuario=" & opcionPorUsuario & "&tabla=" & piTabla & "&tipoOperacion=" & piOperacion & "&fechaDe=" & fechaDe & "&fechaHasta=" & fechaHasta & "&cadenaUsuarios=" & opcionUsuario)
    End Sub

End Class
