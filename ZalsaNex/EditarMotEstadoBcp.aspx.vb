Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Web page that creates or edits a reason record linked to a BCP improvement action. On first load
''' it reads the company, reason and action ids from the request, fills the display labels through
''' service calls, and stores each id in a label so it survives postbacks. Every load then copies
''' those labels back into the private fields, which the click handlers use. Saving builds a one-row
''' dataset and hands it to the monitoring service. On success the buttons switch to "add another"
''' and "back"; on a business error the error control is shown instead.
''' </summary>
Public Class EditarMotEstadoBcp
    Inherits BasePage

    ''' <summary>
    ''' These fields are rebuilt on every request from the id labels and stay 0 when a label is
    ''' empty.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMotivoEstadoAccionBcp As Integer
    Private idAccionMejoramientoBcp As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = Request.Params("IdEmpresa")
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
            End If


            ' Loading a reason also sets the action label from the stored record and shows that
            ' action's data.
            If Not IsNothing(Request.Params("IdMotivoEstadoAccionBcp")) Then
                idMotivoEstadoAccionBcp = Request.Params("IdMotivoEstadoAccionBcp")
                lblIdMotivoEstadoAccionBcp.Text = CStr(idMotivoEstadoAccionBcp)
                CargarMotivoEstado(idMotivoEstadoAccionBcp)
            End If


            ' When both ids arrive, this block runs after the reason block, so the query value
            ' replaces the action id taken from the reason record.
            If Not IsNothing(Request("idAccionMejoramientoBcp")) Then
                idAccionMejoramientoBcp = Request("idAccionMejoramientoBcp")
                lblIdAccionMejoramientoBcp.Text = CStr(idAccionMejoramientoBcp)
                ObtenerDatosAccion(idAccionMejoramientoBcp)
            End If

        End If

        ' Field values are not kept between requests, so they are restored here on every load,
        ' postbacks included, before any click handler runs.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdMotivoEstadoAccionBcp.Text <> "" Then
            idMotivoEstadoAccionBcp = lblIdMotivoEstadoAccionBcp.Text
        End If

        If lblIdAccionMejoramientoBcp.Text <> "" Then
            idAccionMejoramientoBcp = lblIdAccionMejoramientoBcp.Text
        End If


    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = objEmpresa.CargarEmpresa(IdEmpresa)

        ' Assumes the service returns at least one row; index 0 throws on an empty table.
        lblNombreEmpresa.Text = Server.HtmlEncode(dsEmpresa.tblEmpresa(0).nombreEmpresa)
    End Sub

    Protected Sub ObtenerDatosAccion(ByVal idAccionMejoramientoBcp As Integer)
        Dim objMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsAccion As DsAccionMejoramientoBcp = objMonitoreo.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
        ' Produces text like "<resource text>: 12 - <encoded description>".
        lblDatosAccionMejoramiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) + ": " + CStr(dsAccion.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp) + " - " + Server.HtmlEncode(dsAccion.TblAccionMejoramientoBcp(0).descripcionAccion)
    End Sub

    Private Sub CargarMotivoEstado(ByVal idMotivoEstadoAccionBcp As Integer)
        Dim objMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMotivoEstadoAccion As DsMotivoEstadoAccionBcp = objMonitoreo.ConsultaMotivoEstadoAccionporId(idMotivoEstadoAccionBcp)
        txtDescripcionMotivo.Text = dsMotivoEstadoAccion.TblMotivoEstadoAccionBcp(0).motivo
        ' The stored selected flag is kept in lblSelecciondo so that saving an existing reason
        ' sends it back unchanged.
        lblIdAccionMejoramientoBcp.Text = dsMotivoEstadoAccion.TblMotivoEstadoAccionBcp(0).idAccionMejoramientoBcp
        lblSelecciondo.Text = dsMotivoEstadoAccion.TblMotivoEstadoAccionBcp(0).seleccionado
        ObtenerDatosAccion(CInt(lblIdAccionMejoramientoBcp.Text))


    End Sub

    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarMotivo.Click
        If (Page.IsValid) Then
            AgregarMotivo()
        End If
    End Sub

    Private Sub AgregarMotivo()
        Dim dsMotivoEstadoAccionBcp As New DsMotivoEstadoAccionBcp()

        ' Adds one empty row so that index 0 exists for the assignments below.
        dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp.AddTblMotivoEstadoAccionBcpRow(dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp.NewTblMotivoEstadoAccionBcpRow())

        ' An empty reason label means a new record: id 0 and not selected. Otherwise the existing
        ' id and flag are sent, and CBool throws if the label text is not a boolean.
        If lblIdMotivoEstadoAccionBcp.Text <> "" Then
            dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp = CInt(lblIdMotivoEstadoAccionBcp.Text)
            dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).seleccionado = CBool(lblSelecciondo.Text)
        Else
            dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp = 0
            dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).seleccionado = False

        End If

        ' CInt throws if no action id was ever loaded into the label.
        dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).idAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)
        dsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcp(0).motivo = txtDescripcionMotivo.Text

        Dim objMonitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' Only ExceptionLogicaNegocio is caught here; any other exception propagates.
        Try
            objMonitoreoBcp.GuardarMotivoEstadoAccionBcp(dsMotivoEstadoAccionBcp)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False
        End Try

    End Sub

    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' Omits the reason id, so the page reopens in new-record mode for the same action and
        ' company.
        Response.Redirect("EditarMotEstadoBcp.aspx?IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(CStr(Session("paginaVolver")))


    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the reason selection page for the same action and company, using the fields
        ' restored in Page_Load.
        Response.Redirect("SeleccionarMotivosEstadoAccion.aspx?IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
    End Sub

End Class
