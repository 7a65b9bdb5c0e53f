Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

Partial Public Class EditarAgenteRERO
    Inherits BasePage


    ''' <summary>
    ''' Both ids are rebuilt from the hidden labels on every request, because page fields start over
    ''' on each postback while the labels keep their text; a label left empty leaves its field at 0.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer

    ''' <summary>
    ''' The first request copies the query-string ids into the labels and loads the company name.
    ''' Every request, postbacks included, then parses the labels back into the fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                ' CInt throws if the IdEmpresa parameter is not numeric.
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                lblIdEventoOperativo.Text = Request("IdEventoOperativo")
            End If
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If

    End Sub

    ''' <summary>
    ''' This reads row 0 only, so CargarEmpresa must return at least one company row; an empty table
    ''' throws here.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dtsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dtsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        lblNombreE.Text = dtsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub cvDetalleAgente_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAgente.ServerValidate
        ' WebCambios compares the entered length with the textbox MaxLength. The message is set
        ' whether or not the value passes, with MaxLength filled into the resource text.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescripcionAgente.MaxLength)
        cvDetalleAgente.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDescripcionAgente.MaxLength)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Me.Page.IsValid Then
            AgregarAgente()
        End If
    End Sub

    Private Sub AgregarAgente()

        'crea nuevo dataset
        Dim dts As New Com.Alvozo.LogicaNegocio.DsAgenteGenerador
        ' The empty row is added first so that index 0 exists for the assignments below.
        dts.TblAgenteGenerador.AddTblAgenteGeneradorRow(dts.TblAgenteGenerador.NewTblAgenteGeneradorRow)

        lblIdEmpresa.Text = Request("IdEmpresa")

        ' idAgente 0 goes with the row to GuardarAgenteRero as part of a new agent.
        dts.TblAgenteGenerador(0).idAgente = 0
        dts.TblAgenteGenerador(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dts.TblAgenteGenerador(0).nombreAgente = txtAgente.Text
        dts.TblAgenteGenerador(0).descripcionAgente = txtDescripcionAgente.Text
        ' CBool needs the selected radio value to be a Boolean string such as "True" or "False".
        dts.TblAgenteGenerador(0).interno = CBool(rbtnTipoAgente.SelectedValue)
        dts.TblAgenteGenerador(0).codigo = txtCodigo.Text
        dts.TblAgenteGenerador(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)

        Dim servicio As IRero
        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        ' Audit data is filled before saving. Only ExceptionLogicaNegocio is caught; any other
        ' exception propagates.
        Try
            WebCambios.LlenarDatosAuditoria(dts)
            servicio.GuardarAgenteRero(dts)

            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            ' After a save, only Volver stays visible, so the same form cannot be submitted again.
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAceptar.Visible = False

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' For example, idEmpresa 5 and idEventoOperativo 12 give IdEmpresa=5&IdEventoOperativo=12.
        Response.Redirect("SeleccionAgentesAsociadosAEvento.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEventoOperativo=" & CStr(idEventoOperativo))
    End Sub

End Class
