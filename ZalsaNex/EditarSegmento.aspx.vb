Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Edits or creates a segment belonging to an agent. On first load it reads ids from the query
''' string, fills the company name, agent name and segment text from the configuration services, and
''' copies the ids into labels so they survive postbacks. On every request Page_Load rebuilds the
''' integer fields from those labels, and the button handlers use them to build redirect URLs.
''' Permisos sets the action buttons by session profile and must run after the study label is
''' filled. Accepting checks the description length, sends a one-row segment dataset to the save
''' service, and on success swaps the buttons so the user can go back to the list or add another
''' segment.
''' </summary>
Public Class EditarSegmento
    Inherits BasePage
    ''' <summary>
    ''' These instance fields do not survive between requests, so Page_Load refills them from the
    ''' labels each time.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idAgente As Integer
    Dim idSegmento As Integer
    Dim idEstudioAmenaza As Integer


    ''' <summary>
    ''' Both controls are hidden on every request. The add-another button appears only after a save
    ''' succeeds in the same postback, and the error control only when that save fails.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnAdicionarOtroSegmento.Visible = False
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request.Params("IdAgente")) Then
                lblIdAgente.Text = Request("IdAgente")
                CargarAgente(Request("IdAgente"))
            End If

            ' When IdSegmento is present, its generator agent replaces the name and id set from
            ' IdAgente above, so the segment's own agent wins.
            If Not IsNothing(Request.Params("IdSegmento")) Then
                CargarSegmento(Request("IdSegmento"))
                CargarAgenteGenerador(Request("IdSegmento"))
            End If

            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
            End If

            ' The labels keep these values in view state, and on postback they are the only source
            ' because the query-string block runs only on first load.
            lblIdEmpresa.Text = Request.Params("IdEmpresa")
            lblIdSegmento.Text = Request("IdSegmento")
            lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")
            lblIdEstudio.Text = Request("IdEstudio")

            ' This call must come after lblIdEstudio is filled, because profile 3 depends on that
            ' label.
            Permisos()
        End If

        ' The string-to-Integer conversions are implicit, and an empty label leaves its field at
        ' 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdSegmento.Text <> "" Then
            idSegmento = lblIdSegmento.Text
        End If

        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If

        If lblIdAgente.Text <> "" Then
            idAgente = lblIdAgente.Text
        End If
    End Sub

    Private Sub Permisos()
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Profiles other than 13, 6 and 3 leave the buttons unchanged. For profile 3, a page
        ' opened with IdEstudio=5 keeps the buttons enabled, while one opened without IdEstudio
        ' disables all three.
        Select Case (datosSesion.IdPerfil)
            Case 13
                'Se dejan todas habilitadas
            Case 6
                btnAceptar.Enabled = False
                btnAdicionarOtroSegmento.Enabled = False
                btnCancelar.Enabled = False
            Case 3
                btnAceptar.Enabled = (lblIdEstudio.Text <> "")
                btnAdicionarOtroSegmento.Enabled = (lblIdEstudio.Text <> "")
                btnCancelar.Enabled = (lblIdEstudio.Text <> "")
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(codigoEmpresa)
        ' Only the first row is read, so an empty result throws on the index.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function CargarAgenteGenerador(ByVal codigoSegmento As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsAgenteGenerador = configuracion.CargarNombreAgentePorIdSegmento(codigoSegmento)
        lblNombreAgente.Text = ds.TblAgenteGenerador(0).nombreAgente
        lblIdAgente.Text = ds.TblAgenteGenerador(0).idAgente
        Return lblIdAgente.Text
    End Function

    Private Sub CargarAgente(ByVal codigoAgente As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsAgenteGenerador = configuracion.CargarAgente(codigoAgente)
        ' The ":  " prefix is added here but not by CargarAgenteGenerador, so the displayed name
        ' depends on which loader ran last.
        lblNombreAgente.Text = ":  " + ds.TblAgenteGenerador(0).nombreAgente
    End Sub

    Private Sub CargarSegmento(ByVal codigoSegmento As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsSegmento = configuracion.CargarSegmento(codigoSegmento)
        Me.txtSegmento.Text = ds.TblSegmento(0).nombreSegmento
        ' A null description is shown as an empty text box.
        If ds.TblSegmento(0).IsdescripcionSegmentoNull Then
            Me.txtDescripcionSegmento.Text = ""
        End If

        If Not ds.TblSegmento(0).IsdescripcionSegmentoNull Then
            Me.txtDescripcionSegmento.Text = ds.TblSegmento(0).descripcionSegmento
        End If
    End Sub


    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' IsValid includes the description-length check in cvDetalleSegmento_ServerValidate.
        If Me.Page.IsValid Then
            AgregarSegmento()
        End If
    End Sub

    Private Sub AgregarSegmento()
        Dim ds As New DsSegmento
        ' This builds a new dataset with exactly one row, which is filled below and sent to
        ' GuardarSegmento.
        ds.TblSegmento.AddTblSegmentoRow(ds.TblSegmento.NewTblSegmentoRow)

        ' Request still carries the original query string on postback, so these values are re-read
        ' from it.
        lblIdEmpresa.Text = Request("IdEmpresa")
        lblIdSegmento.Text = Request.Params("IdSegmento")

        ' When the URL has no IdSegmento, as after the add-another redirect, 0 is sent as the
        ' segment id.
        If lblIdSegmento.Text <> "" Then
            ds.TblSegmento(0).idSegmento = lblIdSegmento.Text
        Else
            ds.TblSegmento(0).idSegmento = 0
        End If

        ' The agent id comes from the label, which may have been replaced by the segment's
        ' generator agent on load.
        ds.TblSegmento(0).idAgente = lblIdAgente.Text
        ds.TblSegmento(0).nombreSegmento = Me.txtSegmento.Text
        ds.TblSegmento(0).descripcionSegmento = Me.txtDescripcionSegmento.Text

        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            configuracion.GuardarSegmento(ds)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAceptar.Visible = False
            btnAdicionarOtroSegmento.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is shown in the error control; any other exception
            ' propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub cvDetalleSegmento_ServerValidate(ByVal source As Object, _
                                             ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) _
                                             Handles cvDetalleSegmento.ServerValidate
        Dim lon As Integer = args.Value.Length
        ' For example, if MaxLength is 500, a 501-character value fails and the message shows 500,
        ' while exactly 500 characters passes.
        If (lon > txtDescripcionSegmento.MaxLength) Then
            args.IsValid = False
            cvDetalleSegmento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionSegmento.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    Protected Sub btnAdicionarOtroSegmento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroSegmento.Click
        idAgente = lblIdAgente.Text

        ' Response.Redirect ends the response, so the second redirect runs only when
        ' lblIdEstudioAmenaza is empty or "0", and that id is then left out of the URL.
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("EditarSegmento.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & lblIdEstudioAmenaza.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("EditarSegmento.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idAgente = lblIdAgente.Text

        ' This uses the same branching as the add-another handler but goes back to
        ' ListarSegmentos.aspx.
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("ListarSegmentos.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & lblIdEstudioAmenaza.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("ListarSegmentos.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target is the return URL stored in session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub
End Class
