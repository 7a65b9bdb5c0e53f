Imports System.Web.UI.WebControls
Imports Com.Alvozo.Referencias
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.Impactos
Imports Com.Alvozo.LogicaNegocio.Facultades
Partial Public Class EditarFactorI
    Inherits BasePage
    Private idEmpresa As Integer
    Private idFactorI As Integer

    ''' <summary>
    ''' Fields are rebuilt on every request, so the ids live in the hidden labels. On first load
    ''' they come from the query string; on every postback they are read back from those labels at
    ''' the end of this method.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Hidden on every request, so the "add another" button shows only in the response where a
        ' save succeeded.
        btnAgregarOtro.Visible = False

        If Me.IsPostBack = False Then
            If Not IsNothing(Request("IdFactorI")) Then
                'Obtiene el Id del objeto paraa editar
                lblIdFactorI.Text = Request("IdFactorI")
                idFactorI = CInt(lblIdFactorI.Text)

                'Carga el objeto paraa editar
                CargarFactorI(idFactorI)
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                'Obtiene el Id la empresa
                lblIdEmpresa.Text = Request("IdEmpresa")
                Me.idEmpresa = CInt(lblIdEmpresa.Text)

                'Carga el nombre de la Empresa
                CargarNombreEmpresa(Me.idEmpresa)
            End If
            Permisos()
        End If
        ' Runs on postbacks too, so button handlers always see the ids from the labels. CInt on an
        ' empty label would throw, hence the checks.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdFactorI.Text <> "" Then
            idFactorI = CInt(lblIdFactorI.Text)
        End If

    End Sub

    ''' <summary>
    ''' Profiles 3 and 6 lose the save, add-another and cancel buttons. Profile 13 and any other
    ''' profile keep them all enabled.
    ''' </summary>
    Private Sub Permisos()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        Select Case datosSesion.IdPerfil
            Case 13
            Case 3, 6
                btnAgregarFI.Enabled = False
                btnAgregarOtro.Enabled = False
                btnCancelar.Enabled = False
        End Select

    End Sub

    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim config As IConfiguracionEmpresa
        config = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsE As DsEmpresa = config.CargarEmpresa(empresaId)
        ' Takes the name from the first row, so the company must exist.
        Me.lblNombreEmpresa.Text = dsE.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Wraps the form in a single-row dataset and passes it to the business layer in one call.
    ''' </summary>
    Protected Sub btnAgregarFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarFI.Click
        Dim calculoBO As IConfiguracionElementoSGR
        Dim ds As New DsFactorImpactado

        ds.TblFactorImpactado.AddTblFactorImpactadoRow(ds.TblFactorImpactado.NewTblFactorImpactadoRow)

        If (lblIdFactorI.Text <> "") Then
            ds.TblFactorImpactado(0).idFactorI = CInt(lblIdFactorI.Text)
        Else
            ' With no factor id from the query string, the row goes out with id 0.
            ds.TblFactorImpactado(0).idFactorI = 0
        End If
        ' Requires a company id. An empty label makes CInt throw before the save is attempted.
        ds.TblFactorImpactado(0).idEmpresa = CInt(lblIdEmpresa.Text)
        ds.TblFactorImpactado(0).nombreFactorI = txtNombreFactorI.Text

        calculoBO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            calculoBO.GuardarFactorI(ds)
            lblMensExitoFactorI.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblMensExitoFactorI.Visible = True
            btnAgregarFI.Visible = False
            btnCancelar.Visible = False
            btnVolverFI.Visible = True
            btnAgregarOtro.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarFI.Visible = True
            btnCancelar.Visible = True
            btnVolverFI.Visible = False
            btnAgregarOtro.Visible = False
        End Try

    End Sub
    Private Sub CargarFactorI(ByVal factorId As Integer)

        Dim ConfiguracionBO As IConfiguracionElementoSGR
        ConfiguracionBO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsFactorImpactado = ConfiguracionBO.CargarFactorI(factorId)

        txtNombreFactorI.Text = ds.TblFactorImpactado(0).nombreFactorI
        ' Overwrites the label with the id stored in the loaded row, so later saves use that
        ' value.
        lblIdFactorI.Text = CStr(ds.TblFactorImpactado(0).idFactorI)

    End Sub
    Protected Sub btnVolverFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolverFI.Click
        'Para saber a qué Empresa volver
        Response.Redirect("ListarFactorImpactado.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes to the URL stored under "paginaVolver" in the session, not to the factor list.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub
    Protected Sub btnAgregarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarOtro.Click
        ' Leaves out IdFactorI, so the form reopens empty for the same company. Query-string
        ' lookup ignores case, so "idEmpresa" still matches "IdEmpresa".
        Response.Redirect("EditarFactorImpactado.aspx?idEmpresa=" & CStr(idEmpresa))
    End Sub
End Class
