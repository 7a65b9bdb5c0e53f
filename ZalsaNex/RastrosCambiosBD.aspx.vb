Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion


Partial Class RastrosCambiosBD
    Inherits BasePage

    ''' <summary>
    ''' Shows, for one company, either a menu of change-trail options or a grid of that company's
    ''' studies, each of which leads to its own trail page. The company id and the view mode come
    ''' from the query string on the first request and are copied into lblIdEmpresa and lblOpcion.
    ''' ASP.NET builds a new page instance on each request, so these fields start empty. Page_Load
    ''' reads them back from the labels before any click handler runs. Mode 1 shows the studies
    ''' table. Mode 0 shows the options table.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' 0 means the options view and 1 means the studies list; btnVolver relies on this value as
    ''' restored from lblOpcion.
    ''' </summary>
    Private opcion As Integer
    Public Overloads ReadOnly Property Master() As LayoutInterno
        Get
            Return DirectCast(MyBase.Master, LayoutInterno)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            'Se cargan los estudios de la empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosEstudios(CInt(Request("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If

            ' The label carries the id across postbacks; without the parameter it stays empty and
            ' idEmpresa remains 0.
            lblIdEmpresa.Text = Request("IdEmpresa")

            If Not IsNothing(Request("opcion")) Then
                opcion = CInt(Request("opcion"))

                If opcion = 1 Then
                    tblEstudios.Visible = True
                    tblOpcionesRastros.Visible = False
                End If
            End If
            ' Records the mode read from the query string, or 0 when none was given, so later
            ' postbacks restore it.
            lblOpcion.Text = CStr(opcion)
        End If
        ' Runs on every request, postbacks included, so the handlers below see the restored id and
        ' mode.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblOpcion.Text <> "" Then
            opcion = CInt(lblOpcion.Text)
            If opcion = 1 Then
                ' Any mode other than 1, including 0, selects the PRINCIPAL help key on the master
                ' page.
                Me.Master.ParametroAyuda = "LISTAR_ESTUDIOS"
            Else
                Me.Master.ParametroAyuda = "PRINCIPAL"
            End If
        End If

        ' The image button posts to the company-level trail page for the restored company.
        Me.imgPistasAuditoria.PostBackUrl = "PistasCambiosEmpresa.aspx?IdEmpresa=" & idEmpresa
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objConfiguracionEmpresaDelegate As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = objConfiguracionEmpresaDelegate.CargarEmpresa(IdEmpresa)
        ' Reads the first row of tblEmpresa, so the company must exist.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosEstudios(ByVal idEmpresa As Integer)
        Dim objSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        objSistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim sesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)

        Dim dsEstudio As DsEstudio = objSistemaGestionRiesgosEtapaUno.ConsultarEstudios(idEmpresa)

        ' With zero studies, the grid is hidden and the localized lblNoExiste resource text is
        ' shown in its place.
        If dsEstudio.Tables(0).Rows.Count <= 0 Then
            Me.gvListaEstudios.Visible = False
            Me.lblNoEstudio.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            Me.lblNoEstudio.Visible = True
        Else
            gvListaEstudios.DataSource = dsEstudio
            gvListaEstudios.DataBind()
            gvListaEstudios.Visible = True
            Me.lblNoEstudio.Visible = False
        End If
    End Sub

    Protected Sub gvListaEstudios_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaEstudios.RowCommand
        Dim objSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        objSistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim sesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idEstudio As Integer

        Try
            ' Only the CONSULTAR command is handled, and its argument is taken as the study id;
            ' the redirect also carries the company id restored in Page_Load.
            If e.CommandName = "CONSULTAR" Then
                idEstudio = CInt(e.CommandArgument)
                Response.Redirect("RastrosCambiosEGR.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
            End If

        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    ''' <summary>
    ''' The studies are queried again for idEmpresa and rebound on every page change, with the new
    ''' PageIndex set before DataBind.
    ''' </summary>
    Protected Sub gvListaEstudios_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvListaEstudios.PageIndexChanging
        Dim objSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        objSistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio = objSistemaGestionRiesgosEtapaUno.ConsultarEstudios(idEmpresa)

        gvListaEstudios.PageIndex = e.NewPageIndex
        gvListaEstudios.DataSource = dsEstudio
        gvListaEstudios.DataBind()
    End Sub

    Protected Sub lnkUrlPistasAuditoria_Click(sender As Object, e As EventArgs) Handles lnkUrlPistasAuditoria.Click
        Response.Redirect("PistasCambiosEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Switches to the studies view and writes mode 1 to lblOpcion so the next postback keeps it.
    ''' </summary>
    Protected Sub lnkUrlPistasAuditoriaEstudio_Click(sender As Object, e As EventArgs) Handles lnkUrlPistasAuditoriaEstudio.Click
        tblEstudios.Visible = True
        tblOpcionesRastros.Visible = False
        opcion = 1
        lblOpcion.Text = CStr(opcion)
    End Sub

    ''' <summary>
    ''' Does the same as the link above, for the image button.
    ''' </summary>
    Protected Sub imgPistasAuditoriaEstudio_Click(sender As Object, e As ImageClickEventArgs) Handles imgPistasAuditoriaEstudio.Click
        tblEstudios.Visible = True
        tblOpcionesRastros.Visible = False
        opcion = 1
        lblOpcion.Text = CStr(opcion)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' From the options view, leaves for the configuration page; from the studies view, returns
        ' to the options and stores mode 0.
        If opcion = 0 Then
            Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & idEmpresa)
        Else
            tblEstudios.Visible = False
            tblOpcionesRastros.Visible = True
            opcion = 0
            lblOpcion.Text = CStr(opcion)
        End If
    End Sub

End Class
