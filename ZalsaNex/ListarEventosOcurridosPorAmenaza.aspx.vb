Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the operative events recorded for a threat (IdAmenaza) within the company and risk
''' category that own a given operative event (IdEventoOperativo). On the first request the event id
''' is resolved to company and category ids, which are written into labels so they persist across
''' postbacks through view state. Every Page_Load then copies the label values back into the page
''' fields, and the row command and back button use those fields to build their redirect URLs. The
''' IdEventoOperativo branch must run before the IdAmenaza branch, because the event query reads the
''' labels that the lookup fills.
''' </summary>
Public Class ListarEventosOcurridosPorAmenaza

    Inherits BasePage

    ''' <summary>
    ''' A new page instance is created per request, so these fields start at zero on each request
    ''' until Page_Load restores them from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idAmenaza As Integer
    Dim idEventoOperativo As Integer
    Dim idCategoriaRiesgo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Resets the error control on each request so that an error shown by an earlier postback
        ' does not linger.
        ucErroresLN.Visible = False

        If (IsPostBack = False) Then
            If Not (IsNothing(Request.Params("IdEventoOperativo"))) Then
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
                ' Fills lblIdEmpresa and lblIdCategoriaRiesgo, which the next line and the
                ' IdAmenaza branch below both read.
                obtenerIdentificadoresDeEmpresaAndCategoria(lblIdEventoOperativo.Text)
                CargarNombreEmpresa(lblIdEmpresa.Text)
                idEmpresa = lblIdEmpresa.Text
            End If
            If Not (IsNothing(Request.Params("IdAmenaza"))) Then
                lblIdAmenaza.Text = Request.Params("IdAmenaza")
                ' Label strings convert implicitly to the Integer parameters. This call depends on
                ' the lookup above having filled the company and category labels.
                ConsultarEventosOcurridosPorAmenaza(lblIdEmpresa.Text, lblIdCategoriaRiesgo.Text, lblIdAmenaza.Text)
                idAmenaza = lblIdAmenaza.Text
            End If
        End If
        ' Runs on postbacks too. For example, after a first load with IdEventoOperativo=7 and
        ' IdAmenaza=3, a later VER click finds lblIdAmenaza holding "3", so idAmenaza becomes 3
        ' before the handler runs.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If (lblIdAmenaza.Text <> "") Then
            idAmenaza = lblIdAmenaza.Text
        End If

        If (lblIdCategoriaRiesgo.Text <> "") Then
            idCategoriaRiesgo = lblIdCategoriaRiesgo.Text
        End If

        If (lblIdEventoOperativo.Text <> "") Then
            idEventoOperativo = lblIdEventoOperativo.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa

        dsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub obtenerIdentificadoresDeEmpresaAndCategoria(ByVal idEventoOperativo As Integer)
        Dim Rero As IRero
        Dim DsAnalisisEventoOperativo As DsAnalisisEventoOperativo

        Rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        DsAnalisisEventoOperativo = Rero.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)

        ' Only the first row is used. With no rows, the labels keep their previous contents.
        If DsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

            lblIdEmpresa.Text = DsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Item(0).idEmpresa
            lblIdCategoriaRiesgo.Text = DsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Item(0).idCategoriaRiesgo

        End If


    End Sub

#Region "METODOS"
    Protected Sub ConsultarEventosOcurridosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer)
        Dim Rero As IRero
        Dim dsConsulta As DsAnalisisEventoOperativo

        Rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        dsConsulta = Rero.ConsultarEventosOperativosPorAmenaza(idEmpresa, idCategoriaRiesgo, idAmenaza)

        ' An empty first table hides the grid and shows the localized lblAmenazaMatSinAnalisis
        ' message.
        If dsConsulta.Tables(0).Rows.Count <= 0 Then
            gvListaEventos.Visible = False
            lblNoEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenazaMatSinAnalisis"))
            lblNoEvento.Visible = True
        Else
            gvListaEventos.DataSource = dsConsulta
            gvListaEventos.DataBind()
            gvListaEventos.Visible = True
            lblNoEvento.Visible = False
        End If

    End Sub

#End Region

#Region "EVENTOS"
    Protected Sub gvListaEventos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEventos.RowCommand
        Dim idEventoOperativoConsulta As Integer

        Try
            If (e.CommandName = "VER") Then
                ' CommandArgument holds the chosen row's event id. It is sent as
                ' IdEventoOperativoConsulta, while the original event and threat ids travel
                ' alongside it.
                idEventoOperativoConsulta = CInt(e.CommandArgument)
                Response.Redirect("PartesAnalisisREROPorBusqueda.aspx?IdEventoOperativo=" & lblIdEventoOperativo.Text & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa is valid here only because Page_Load restored it from lblIdEmpresa earlier in
        ' this same postback.
        Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & lblIdEventoOperativo.Text & "&Busqueda=" & 1)
    End Sub
#End Region

End Class
