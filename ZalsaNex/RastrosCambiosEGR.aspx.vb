Imports Com.Alvozo.Comunes.CommonConstants
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports System.Web
Imports Com.Alvozo.LogicaNegocio.Configuracion


Partial Public Class RastrosCambiosEGR
    Inherits BasePage

#Region "Variables Globales de la Clase"

    ''' <summary>
    ''' Page fields do not survive a postback, so Page_Load refills idEmpresa and idEstudio on every
    ''' request from lblIdEmpresa and lblIdEstudio, which keep the values between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' The two option flags are persisted the same way, through lblOpcionPorFecha and
    ''' lblOpcionPorUsuario, which the radio button handlers write.
    ''' </summary>
    Private opcionPorFecha As Boolean
    Private opcionPorUsuario As Boolean

#End Region

#Region "Métodos de Inicialización de la Página"

    ''' <summary>
    ''' On the first request the ids come from the query string and the company name, study name and
    ''' user list are loaded once. Every request, postbacks included, then restores the fields from
    ''' the labels before any event handler runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                CargarUsuarios(idEmpresa)
            End If
            ' When IdEmpresa is missing from the query string the field keeps its default, so the
            ' label stores "0" and later requests use company 0.
            Me.lblIdEmpresa.Text = CStr(idEmpresa)

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                CargarNombreEstudio(idEstudio)
            End If
            Me.lblIdEstudio.Text = CStr(idEstudio)
        End If

        ' An empty label means no value was ever stored, so the field keeps its default of 0 or
        ' False instead of failing the conversion.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        ' The label holds the text produced by CStr(True), and CBool turns that text back into
        ' True.
        If Not lblOpcionPorFecha.Text = "" Then
            opcionPorFecha = CBool(lblOpcionPorFecha.Text)
        End If
        If Not lblOpcionPorUsuario.Text = "" Then
            opcionPorUsuario = CBool(lblOpcionPorUsuario.Text)
        End If

        If Not lblOpcionPorUsuario.Text = "" Then
            opcionPorUsuario = CBool(lblOpcionPorUsuario.Text)
        End If

        ' Runs on every load, after the fields are restored.
        Me.habilitarControles()

    End Sub

#End Region

#Region "Métodos y funciones de la Página"

    ''' <summary>
    ''' Adds drpCriterios, drpElementos, btnAceptar, btnReporte and both option radio buttons to the
    ''' base page's ControlesExcluidosReadOnly collection when the session profile is 6. It returns
    ''' that same collection whether or not anything was added.
    ''' </summary>
    Public Function habilitarControles()

        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ''se coloca la restriccion para el perfil del auditor
        If datosSesion.IdPerfil = 6 Then
            Me.ControlesExcluidosReadOnly.Add(drpCriterios)
            Me.ControlesExcluidosReadOnly.Add(drpElementos)
            Me.ControlesExcluidosReadOnly.Add(btnAceptar)
            Me.ControlesExcluidosReadOnly.Add(btnReporte)
            Me.ControlesExcluidosReadOnly.Add(rbnPorPeriodo)
            Me.ControlesExcluidosReadOnly.Add(rbnPorUsuario)
        End If

        Return Me.ControlesExcluidosReadOnly

    End Function

    ''' <summary>
    ''' Reads only the first row of the company data set, so the company must exist; an empty table
    ''' makes the index fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Each list item shows the user's full name and carries the user id as its value.
    ''' ConsultarCambios and btnReporte_Click join those values into the user filter.
    ''' </summary>
    Private Sub CargarUsuarios(ByVal idEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datosUsuario As DsUsuario = configuracionEmpresa.ConsultarUsuarioPoridEmpresa(idEmpresa)
        Me.lsbUsuario.DataSource = datosUsuario
        Me.lsbUsuario.DataTextField = datosUsuario.TblUsuario.nombreCompletoUsuarioColumn.ColumnName
        Me.lsbUsuario.DataValueField = datosUsuario.TblUsuario.idUsuarioColumn.ColumnName
        Me.lsbUsuario.DataBind()
    End Sub

    ''' <summary>
    ''' Like CargarNombreEmpresa, this takes the name from the first row and expects the study to
    ''' exist.
    ''' </summary>
    Private Sub CargarNombreEstudio(ByVal IdEstudio As Integer)
        Dim datosEstudio As DsEstudio
        Dim gestionRiesgos As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        datosEstudio = gestionRiesgos.CargarEstudio(IdEstudio)
        lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
    End Sub

    ''' <summary>
    ''' "AccionTratamiento" uses the drpCriterios list, and every other element uses
    ''' drpCriteriosRelacion. ConsultarCambios and btnReporte_Click make the same choice when they
    ''' read the operation type.
    ''' </summary>
    Protected Sub drpElementos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpElementos.SelectedIndexChanged
        Dim combo As String = drpElementos.SelectedValue
        If combo = "AccionTratamiento" Then
            drpCriteriosRelacion.Visible = False
            drpCriterios.Visible = True
        Else
            drpCriteriosRelacion.Visible = True
            drpCriterios.Visible = False
        End If
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The validity check covers the two date validators and any required validators that the
        ' radio button handlers have enabled.
        If Page.IsValid Then
            Me.ConsultarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row DsConsultaCambios holding all the filters and passes it to the audit trail
    ''' service. The first table of the result is then shown in gvResultados, or the "no results"
    ''' label is shown instead.
    ''' </summary>
    Private Sub ConsultarCambios()
        ' Messages left over from an earlier query are hidden first, so only this run's outcome is
        ' visible.
        Me.lblRangoFechaNoValido.Visible = False
        Me.lblFechaNoValida.Visible = False
        Me.lblNoResultados.Visible = False
        Dim consultaCambios As New DsConsultaCambios
        Dim fechaDe As DateTime
        Dim fechaHasta As DateTime
        ' The single filter row is added before any field is set, so index 0 is valid in every
        ' assignment below.
        consultaCambios.TblConsultaCambios.AddTblConsultaCambiosRow(consultaCambios.TblConsultaCambios.NewTblConsultaCambiosRow)
        Dim elemento As String = Me.drpElementos.SelectedValue
        consultaCambios.TblConsultaCambios(0).nombreTabla = elemento
        consultaCambios.TblConsultaCambios(0).idEmpresa = Me.idEmpresa
        consultaCambios.TblConsultaCambios(0).idEstudio = Me.idEstudio
        Dim listaCriterios As ListControl = Me.drpCriteriosRelacion
        If elemento = "AccionTratamiento" Then
            listaCriterios = Me.drpCriterios
        End If
        ' The operation type is set only when the active criteria list has a selection, so an
        ' unselected list leaves that column unset.
        If listaCriterios.SelectedIndex > -1 Then
            Dim tipoOperacion As String = listaCriterios.SelectedValue
            consultaCambios.TblConsultaCambios(0).tipoOperacion = tipoOperacion
        End If
        consultaCambios.TblConsultaCambios(0).opcionPorFecha = Me.opcionPorFecha
        If Me.opcionPorFecha Then
            ' When "De" is empty, fechaDe keeps DateTime.MinValue, so the range check below always
            ' passes and the query has no start date.
            If Not Me.txtDe.Text = "" Then
                fechaDe = WebCambios.ObtenerCadenaComoFechaSinHora(Me.txtDe.Text)
                consultaCambios.TblConsultaCambios(0).fechaDe = fechaDe
            End If
            If Not Me.txtHasta.Text = "" Then
                fechaHasta = WebCambios.ObtenerCadenaComoFechaSinHora(Me.txtHasta.Text)
                ' An end date later than today stops the query at once. The previous results grid
                ' is left as it was.
                If fechaHasta > Date.Today Then
                    Me.lblFechaNoValida.Visible = True
                    Me.lblRangoFechaNoValido.Visible = False
                    Exit Sub

                Else
                    ' For example, a start of day 10 and an end of day 3 fills the resource format
                    ' with both dates and shows the range error without querying.
                    If fechaDe > fechaHasta Then
                        Me.lblRangoFechaNoValido.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), String), fechaDe, fechaHasta)
                        Me.lblRangoFechaNoValido.Visible = True
                        Me.lblFechaNoValida.Visible = False
                        Exit Sub
                    End If
                    ' The end date goes into the filter row only after both checks pass.
                    consultaCambios.TblConsultaCambios(0).fechaHasta = fechaHasta
                End If
            End If
        End If

        consultaCambios.TblConsultaCambios(0).opcionPorUsuario = Me.opcionPorUsuario
        ' Users 12 and 15 selected give " 12, 15, ". Cutting at the last comma gives " 12, 15",
        ' and the result is "( 12, 15)", a parenthesised id list.
        If Me.opcionPorUsuario Then
            Dim cadenaUsuarios As String
            Dim stringListUsuarios As String = " "
            Dim ListStringUsuarios As String = "("
            Dim i As Integer
            For i = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    stringListUsuarios = stringListUsuarios & lsbUsuario.Items(i).Value & ", "
                End If
            Next i
            Dim ultimaComa As Integer
            ultimaComa = stringListUsuarios.LastIndexOf(",")
            ListStringUsuarios = ListStringUsuarios & stringListUsuarios.Substring(0, ultimaComa) & ")"
            cadenaUsuarios = ListStringUsuarios
            consultaCambios.TblConsultaCambios(0).idsUsuarios = cadenaUsuarios
        End If
        Dim pistasAuditoria As IPistasAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PistasAuditoria), IPistasAuditoria)
        Dim dsResultado As DataSet = pistasAuditoria.ConsultarCambiosEnTablasEstudio(consultaCambios)
        ' Before binding, each result column is renamed to the page's local resource text keyed by
        ' its original name, so the grid headers show those texts.
        If dsResultado.Tables(0).Rows.Count > 0 Then
            For Each dtcret As DataColumn In dsResultado.Tables(0).Columns
                dtcret.ColumnName = CStr(GetLocalResourceObject(dtcret.ColumnName))
            Next
            Me.gvResultados.DataSource = dsResultado.Tables(0)
            Me.gvResultados.DataBind()
            Me.gvResultados.Focus()
            Me.lblNoResultados.Visible = False
            Me.gvResultados.Visible = True
        Else
            Me.lblNoResultados.Visible = True
            Me.gvResultados.Visible = False
            Me.lblNoResultados.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both custom validators use the same date-without-time check on the entered text.
    ''' </summary>
    Protected Sub cvDe_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDe.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

    Protected Sub cvHasta_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvHasta.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
    End Sub

    ''' <summary>
    ''' Selecting the period option turns on the date boxes and their required validators. The flag
    ''' is written to the label so that Page_Load restores it on later postbacks; neither handler
    ''' ever sets it back to False.
    ''' </summary>
    Protected Sub rbnPorPeriodo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorPeriodo.CheckedChanged
        txtDe.Enabled = True
        txtHasta.Enabled = True
        Me.rfvDe.Enabled = True
        Me.rfvHasta.Enabled = True
        Me.opcionPorFecha = True
        Me.lblOpcionPorFecha.Text = CStr(Me.opcionPorFecha)
        Me.lblNoResultados.Visible = False
    End Sub

    ''' <summary>
    ''' Selecting the user option turns on the user list and its required validator, and persists
    ''' the flag the same way.
    ''' </summary>
    Protected Sub rbnPorUsuario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnPorUsuario.CheckedChanged
        lsbUsuario.Enabled = True
        Me.opcionPorUsuario = True
        Me.lblOpcionPorUsuario.Text = CStr(Me.opcionPorUsuario)
        Me.rfvUsuario.Enabled = True
        Me.lblNoResultados.Visible = False
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to whatever URL is stored in the session under "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to RastrosCambiosBD for the same company, passing opcion=1.
        Response.Redirect("RastrosCambiosBD.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&opcion=" & CType(1, String))
    End Sub

    ''' <summary>
    ''' Repeats the date checks and builds the user list the same way ConsultarCambios does. It then
    ''' hands the filters to the report page in the query string instead of querying here.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim cadena As String = ""

        Dim tabla As String = drpElementos.SelectedValue
        Dim tipoOperacion As String = drpCriteriosRelacion.SelectedValue
        If tabla = "AccionTratamiento" Then tipoOperacion = drpCriterios.SelectedValue
        Dim fechaDe As DateTime
        Dim fechaHasta As DateTime

        If Me.opcionPorFecha Then
            If Not Me.txtDe.Text = "" Then
                fechaDe = WebCambios.ObtenerCadenaComoFechaSinHora(Me.txtDe.Text)
            End If
            If Not Me.txtHasta.Text = "" Then
                fechaHasta = WebCambios.ObtenerCadenaComoFechaSinHora(Me.txtHasta.Text)
                If fechaHasta > Date.Today Then
                    Me.lblFechaNoValida.Visible = True
                    Me.lblRangoFechaNoValido.Visible = False
                    Exit Sub
                Else
                    If fechaDe > fechaHasta Then
                        Me.lblRangoFechaNoValido.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblRangoFechaNoValido"), String), fechaDe, fechaHasta)
                        Me.lblRangoFechaNoValido.Visible = True
                        Me.lblFechaNoValida.Visible = False
                        Exit Sub
                    End If
                End If
            End If
        End If

        If Me.opcionPorUsuario Then
            Dim stringListUsuarios As String = " "
            cadena = "("
            Dim i As Integer
            For i = 0 To lsbUsuario.Items.Count - 1
                If lsbUsuario.Items(i).Selected Then
                    stringListUsuarios = stringListUsuarios & lsbUsuario.Items(i).Value & ", "
                End If
            Next i
            Dim ultimaComa As Integer
            ultimaComa = stringListUsuarios.LastIndexOf(",")
            ' With the user option on but no user selected, no comma is found, so the method
            ' returns without redirecting.
            If ultimaComa < 0 Then Exit Sub
            cadena = cadena & stringListUsuarios.Substring(0, ultimaComa) & ")"
        End If
        ' Dates are appended through the default DateTime-to-string conversion. When the date
        ' option is off, or a box is empty, both dates are sent as DateTime.MinValue.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRastrosCambios.aspx?IdEmpresa=" & idEmpresa & "&opcionFecha=" & opcionPorFecha & "&opcionUsuario=" & opcionPorUsuario _
                          & "&tabla=" & tabla & "&tipoOperacion=" & tipoOperacion & "&fechaDe=" & fechaDe & "&fechaHasta=" & fechaHasta _
                          & "&cadenaUsuarios=" & cadena & "&IdEstudio=" & idEstudio)
    End Sub

#End Region

End Class
