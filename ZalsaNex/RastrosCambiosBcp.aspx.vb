Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Class RastrosCambiosBcp
    Inherits BasePage

    ''' <summary>
    ''' Page fields are lost between requests, so Page_Load rebuilds idEmpresa from lblIdEmpresa
    ''' each time; it comes from the IdEmpresa request value only on the first load.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' opcionPorFecha and opcionPorUsuario are rebuilt in Page_Load from the labels
    ''' lblOpcionPorFecha and lblOpcionPorUsuario, which the radio-button handlers set to "True".
    ''' </summary>
    Dim opcionPorFecha As Boolean
    Dim opcionPorUsuario As Boolean

    ''' <summary>
    ''' ASP.NET raises Load before postback control events, so the field restoration below finishes
    ''' before btnAceptar_Click, btnReporte_Click or btnVolver_Click read idEmpresa and the option
    ''' flags.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' CInt of a missing request value gives 0, and non-numeric text throws an
            ' InvalidCastException.
            idEmpresa = CInt(Request("IdEmpresa"))

            CargarNombreEmpresa(idEmpresa)

            CargarUsuarios(idEmpresa)

            ' The id is stored as label text so that later postbacks can read it back in the check
            ' below.
            lblIdEmpresa.Text = idEmpresa
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        ' An empty label leaves the flag at its default False; CBool("True") restores True after
        ' rbnPorPeriodo_CheckedChanged has set the label.
        If lblOpcionPorFecha.Text <> "" Then
            opcionPorFecha = CBool(lblOpcionPorFecha.Text)
        End If

        If lblOpcionPorUsuario.Text <> "" Then
            opcionPorUsuario = CBool(lblOpcionPorUsuario.Text)
        End If

        habilitarControles()
    End Sub

    ''' <summary>
    ''' For profile id 6 this adds the two drop-downs, the accept and report buttons and both radio
    ''' buttons to the ControlesExcluidosReadOnly list inherited from BasePage. It returns that
    ''' list, which other profiles leave unchanged; it runs on every request from Page_Load.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = Session(DATOS_SESION)

        If datosSesion.IdPerfil = 6 Then

            ControlesExcluidosReadOnly.Add(drpCriterios)
            ControlesExcluidosReadOnly.Add(drpElementos)
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(btnReporte)
            ControlesExcluidosReadOnly.Add(rbnPorPeriodo)
            ControlesExcluidosReadOnly.Add(rbnPorUsuario)

        End If
        Return ControlesExcluidosReadOnly
    End Function

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the name from the first row of tblEmpresa, so the service result must contain at
        ' least one row.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarUsuarios(ByVal idEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim usuariosEmpresa As DsUsuario = servicioEmpresa.ConsultarUsuarioPoridEmpresa(idEmpresa)

        ' Item text is the user's full name and item value is the user id; those ids are what
        ' ConsultarCambios and btnReporte_Click join into the parenthesised user list.
        lsbUsuario.DataSource = usuariosEmpresa
        lsbUsuario.DataTextField = usuariosEmpresa.TblUsuario.nombreCompletoUsuarioColumn.ColumnName
        lsbUsuario.DataValueField = usuariosEmpresa.TblUsuario.idUsuarioColumn.ColumnName
        lsbUsuario.DataBind()
    End Sub

    Protected Sub cvDe_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDe.ServerValidate
        ' Both date validators delegate to FechaSinHoraEsValida, and their results feed the
        ' Page.IsValid check in btnAceptar_Click.
        args.IsValid = FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub cvHasta_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvHasta.ServerValidate
        args.IsValid = FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Page.IsValid Then
            ConsultarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Builds a single parameter row from the controls, returns early on a bad date range, sends
    ''' the row to the audit-trail service, and shows either the first returned table or the
    ''' no-results label.
    ''' </summary>
    Private Sub ConsultarCambios()
        lblRangoFechaNoValido.Visible = False
        lblFechaNoValida.Visible = False
        lblNoResultados.Visible = False

        Dim fechaDE As Date
        Dim fechaHasta As Date

        Dim dsParametrosConsulta As New DsConsultaCambios()
        ' The row must be added before the code below can index TblConsultaCambios(0).
        dsParametrosConsulta.TblConsultaCambios.AddTblConsultaCambiosRow(dsParametrosConsulta.TblConsultaCambios.NewTblConsultaCambiosRow)

        Dim tabla As String = Me.drpElementos.SelectedValue
        dsParametrosConsulta.TblConsultaCambios(0).nombreTabla = tabla
        dsParametrosConsulta.TblConsultaCambios(0).idEmpresa = idEmpresa

        Dim tipoOperacion As String
        ' SelectedIndex is -1 when nothing is chosen; tipoOperacion is then left unset in the row.
        If Me.drpCriterios.SelectedIndex > -1 Then
            tipoOperacion = Me.drpCriterios.SelectedValue
            dsParametrosConsulta.TblConsultaCambios(0).tipoOperacion = tipoOperacion
        End If

        dsParametrosConsulta.TblConsultaCambios(0).opcionPorFecha = opcionPorFecha
        If opcionPorFecha Then
            If Me.txtDe.Text <> "" Then
                ' When txtDe is empty, fechaDE keeps the default Date value, so the fechaDE >
                ' fechaHasta check below can never trip.
                fechaDE = ObtenerCadenaComoFechaSinHora(Me.txtDe.Text)
                dsParametrosConsulta.TblConsultaCambios(0).fechaDe = fechaDE
            End If

            If Me.txtHasta.Text <> "" Then
                fechaHasta = ObtenerCadenaComoFechaSinHora(Me.txtHasta.Text)

                ' Example: with De = 5th and Hasta = 3rd (both past), the first test fails, the
                ' second matches, the formatted range message is shown and no query runs; a Hasta
                ' after today shows lblFechaNoValida instead.
                If fechaHasta > Date.Today Then
                    Me.lblFechaNoValida.Visible = True
                    Me.lblRangoFechaNoValido.Visible = False
                    Exit Sub
                ElseIf fechaDE > fechaHasta Then
                    Me.lblRangoFechaNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), fechaDE, fechaHasta)
                    Me.lblRangoFechaNoValido.Visible = True
                    Me.lblFechaNoValida.Visible = False
                    Exit Sub
                End If

                dsParametrosConsulta.TblConsultaCambios(0).fechaHasta = fechaHasta
            End If

        End If

        dsParametrosConsulta.TblConsultaCambios(0).opcionPorUsuario = opcionPorUsuario
        If opcionPorUsuario Then
            ' Example: with users 4 and 9 selected, cadenaUsuarios becomes " 4, 9, ", the last
            ' comma is at index 5, Substring(0, 5) gives " 4, 9", and idsUsuarios is "( 4, 9)".
            Dim cadenaUsuarios As String = " "
            Dim totalCaracteres As Integer
            Dim usuarios As String = "("
            For i As Integer = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    cadenaUsuarios = cadenaUsuarios & lsbUsuario.Items(i).Value & ", "
                End If
            Next
            totalCaracteres = cadenaUsuarios.LastIndexOf(",")
            usuarios = usuarios & cadenaUsuarios.Substring(0, totalCaracteres) & ")"
            dsParametrosConsulta.TblConsultaCambios(0).idsUsuarios = usuarios
        End If

        Dim servicioPistasAuditoria As IPistasAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PistasAuditoria)
        Dim dsCambios As DataSet = servicioPistasAuditoria.ConsultarCambiosEnTabla(dsParametrosConsulta)
        ' Only the first returned table is checked and bound.
        If dsCambios.Tables(0).Rows.Count > 0 Then

            ' Each column is renamed to its local-resource text, so the grid headers show
            ' localised captions instead of raw column names.
            For Each Column As DataColumn In dsCambios.Tables(0).Columns
                Column.ColumnName = GetLocalResourceObject(Column.ColumnName)
            Next Column

            gvResultados.DataSource = dsCambios.Tables(0)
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

    Protected Sub rbnPorPeriodo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorPeriodo.CheckedChanged
        ' Turns on the date boxes and their required validators, and writes the flag to
        ' lblOpcionPorFecha so that Page_Load restores it on the next postback.
        Me.txtDe.Enabled = True
        Me.txtHasta.Enabled = True
        Me.rfvDe.Enabled = True
        Me.rfvHasta.Enabled = True
        Me.opcionPorFecha = True
        lblOpcionPorFecha.Text = opcionPorFecha
        lblNoResultados.Visible = False
    End Sub

    Protected Sub rbnPorUsuario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorUsuario.CheckedChanged
        ' Same pattern for the user filter: enables the list and its required validator, and
        ' persists the flag in lblOpcionPorUsuario.
        Me.lsbUsuario.Enabled = True
        Me.opcionPorUsuario = True
        lblOpcionPorUsuario.Text = opcionPorUsuario
        Me.rfvUsuario.Enabled = True
        lblNoResultados.Visible = False
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the page whose address was stored under the session key "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Repeats the date and user checks from ConsultarCambios, but instead of querying it passes
    ''' the values to the report page in the query string.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim cadenaUsuarios As String = ""
        Dim fechaDe As Date
        Dim fechaHasta As Date

        Dim tabla As String = Me.drpElementos.SelectedValue
        Dim tipoOperacion As String = Me.drpCriterios.SelectedValue

        If opcionPorFecha Then
            If Me.txtDe.Text <> "" Then
                fechaDe = ObtenerCadenaComoFechaSinHora(Me.txtDe.Text)
            End If

            If Me.txtHasta.Text <> "" Then
                fechaHasta = ObtenerCadenaComoFechaSinHora(Me.txtHasta.Text)

                If fechaHasta > Date.Today Then
                    Me.lblFechaNoValida.Visible = True
                    Me.lblRangoFechaNoValido.Visible = False
                    Exit Sub
                ElseIf fechaDe > fechaHasta Then
                    Me.lblRangoFechaNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), fechaDe, fechaHasta)
                    Me.lblRangoFechaNoValido.Visible = True
                    Me.lblFechaNoValida.Visible = False
                    Exit Sub
                End If

            End If
        End If
        If opcionPorUsuario Then
            Dim usuarios As String = " "
            Dim totalCaracteres As Integer
            cadenaUsuarios = "("
            For i As Integer = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    usuarios = usuarios & lsbUsuario.Items(i).Value & ", "
                End If
            Next
            totalCaracteres = usuarios.LastIndexOf(",")
            ' With no user selected there is no comma, LastIndexOf returns -1, and the handler
            ' returns without redirecting.
            If totalCaracteres < 0 Then Exit Sub
            cadenaUsuarios = cadenaUsuarios & usuarios.Substring(0, totalCaracteres) & ")"
        End If
        ' Flags become "True"/"False" and dates use default Date-to-string conversion; a date left
        ' blank carries the default Date value.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRastrosCambios.aspx?IdEmpresa=" & idEmpresa & "&opcionFecha=" _
            & opcionPorFecha & "&opcionUsuario=" _
            & opcionPorUsuario & "&tabla=" _
            & tabla & "&tipoOperacion=" _
            & tipoOperacion & "&fechaDe=" & fechaDe & "&fechaHasta=" & fechaHasta _
            & "&cadenaUsuarios=" & cadenaUsuarios)


    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa here holds the value Page_Load restored from lblIdEmpresa.
        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
