Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.LocalizadorServicios

Public Class EditarMotIncumplimientoBcp
    Inherits BasePage

    ''' <summary>
    ''' These four ids live only for the current request. Page_Load rebuilds them from the hidden
    ''' labels on every postback, so read or change them only after Page_Load has run.
    ''' </summary>
    Private idGuia As Integer
    Private idMotivoIncBcp As Integer
    Private idRespuestaEmpresa As Integer
    Private idMonitoreoBcp As Integer

    ''' <summary>
    ''' On the first request the ids come from the query string, and the motive, guide and company
    ''' data are loaded once. The ids are copied into labels, and the block at the end reads them
    ''' back on every request, including postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden again on every load, so errors from an earlier save show only on the postback
        ' that caused them.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Having no IdMotivoIncumplimiento means a new motive: the id label stays blank and
            ' the description box starts empty.
            If Not IsNothing(Request.Params("IdMotivoIncumplimiento")) Then
                Me.idMotivoIncBcp = CType(Request.Params("IdMotivoIncumplimiento"), Integer)
                CargarMotivo(idMotivoIncBcp)
                Me.lblIdMotivoIncumplimiento.Text = CType(Me.idMotivoIncBcp, String)
            End If

            If Not IsNothing(Request("IdGuia")) Then
                idGuia = CType(Request("IdGuia"), Integer)
                CargarDatosGuia(idGuia)
                Me.lblIdGuia.Text = CType(Me.idGuia, String)
            End If
            If Not IsNothing(Request.Params("IdRespuestaEmpresa")) Then
                Me.idRespuestaEmpresa = CType(Request.Params("IdRespuestaEmpresa"), Integer)
                Me.lblIdRespuestaEmpresa.Text = CType(Me.idRespuestaEmpresa, String)
            End If
        End If


        ' The labels carry the ids across postbacks. For example, with IdGuia=15 on the first
        ' request, lblIdGuia holds "15" and later clicks restore idGuia as 15. Text that is not a
        ' number makes CType throw.
        If Me.lblIdRespuestaEmpresa.Text <> "" Then
            idRespuestaEmpresa = CType(Me.lblIdRespuestaEmpresa.Text, Integer)
        End If

        If Me.lblIdMotivoIncumplimiento.Text <> "" Then
            idMotivoIncBcp = CType(Me.lblIdMotivoIncumplimiento.Text, Integer)
        End If
        If Me.lblIdGuia.Text <> "" Then
            idGuia = CType(Me.lblIdGuia.Text, Integer)
        End If
        ' This label is filled by CargarDatosGuia, not by the query string, so without IdGuia the
        ' monitoring id stays 0.
        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(Me.lblIdMonitoreoBcp.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Resolves the company for a monitoring record and shows its name. The first row of the result
    ''' is used, so at least one row must exist.
    ''' </summary>
    Protected Sub ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp As Integer)
        Dim idEmpresa As Integer

        Dim svrMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp
        svrMonitoreoBcp = ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim dsEmpresa As LogicaNegocio.DsMonitoreoBcp
        dsEmpresa = svrMonitoreoBcp.ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)
        idEmpresa = dsEmpresa.TblMonitoreoBcp(0).idEmpresa
        CargarNombreEmpresa(idEmpresa)


    End Sub
    ''' <summary>
    ''' Shows the name from the first company row. An empty result throws on the index.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim svrConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = svrConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Fills the editable description with the stored motive text for this id.
    ''' </summary>
    Private Sub CargarMotivo(idMotivoIncBcp As Integer)
        Dim svrMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp
        svrMonitoreoBcp = ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim dsMotivoIncumplimiento As LogicaNegocio.DsMotivoIncumplimientoBcp
        dsMotivoIncumplimiento = svrMonitoreoBcp.CargarMotivoIncBcpPorId(idMotivoIncBcp)

        Me.txtDescripcionMotivo.Text = dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp(0).motivo
    End Sub
    ''' <summary>
    ''' Links guide, monitoring record and company. The guide's row gives the monitoring id, which
    ''' is kept in its label for later saves and then used to look up the company name.
    ''' </summary>
    Private Sub CargarDatosGuia(idGuia As Integer)


        Dim svrMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp
        svrMonitoreoBcp = ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dtoGuia As LogicaNegocio.DsGuiaCumplimientoRequerimiento
        dtoGuia = svrMonitoreoBcp.ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia)
        idMonitoreoBcp = dtoGuia.TblGuiaCumplimientoRequerimiento(0).idMonitoreoBcp
        Me.lblIdMonitoreoBcp.Text = CStr(idMonitoreoBcp)
        ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)
    End Sub

    Protected Sub btnAgregarMotivo_Click(sender As Object, e As EventArgs) Handles btnAgregarMotivo.Click
        If Page.IsValid Then
            AgregarMotivo()
        End If


    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the page state and sends it to the service. Id 0 means no
    ''' motive was loaded; otherwise the loaded motive's id is sent. The motive is tied to the
    ''' monitoring id restored from its label.
    ''' </summary>
    Private Sub AgregarMotivo()
        Dim dsMotivoIncumplimiento As New LogicaNegocio.DsMotivoIncumplimientoBcp
        dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp.AddTblMotivoIncumplimientoBcpRow(dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp.NewTblMotivoIncumplimientoBcpRow)
        If Me.lblIdMotivoIncumplimiento.Text <> "" Then
            dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp(0).idMotivoIncumplimientoBcp = Me.lblIdMotivoIncumplimiento.Text
        Else : dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp(0).idMotivoIncumplimientoBcp = 0
        End If
        dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp(0).idMonitoreoBcp = idMonitoreoBcp
        dsMotivoIncumplimiento.TblMotivoIncumplimientoBcp(0).motivo = txtDescripcionMotivo.Text

        Dim svrMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp
        svrMonitoreoBcp = ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' Only business-logic exceptions are caught and shown in the error control. Any other
        ' exception is not handled here.
        Try
            svrMonitoreoBcp.GuardarMotivoIncBcp(dsMotivoIncumplimiento)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, the save and cancel buttons give way to "add another" and
            ' "back", so the same row is not submitted twice from this view.
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Reopens this page without a motive id, so the next save sends id 0. The guide and response
    ''' ids are kept, and txtComentario is passed through URL-encoded.
    ''' </summary>
    Protected Sub btnAdicionarOtraMotivo_Click(sender As Object, e As EventArgs) Handles btnAdicionarOtroMotivo.Click
        Response.Redirect("EditarMotIncumplimientoBcp.aspx?IdGuia=" + CStr(idGuia) + "&IdRespuestaEmpresa=" + CStr(idRespuestaEmpresa) + "&txtComentario=" + Server.UrlEncode(Request("txtComentario")))
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Goes to whatever page was stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the selection page with the same guide, response and comment parameters that
        ' "add another" uses.
        Response.Redirect("SeleccionarMotIncumplimientoBcp.aspx?IdGuia=" + CStr(idGuia) + "&IdRespuestaEmpresa=" + CStr(idRespuestaEmpresa) + "&txtComentario=" + Server.UrlEncode(Request("txtComentario")))
    End Sub
End Class
