Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Creates or edits a currency record belonging to a company. On first load it reads IdDivisa and
''' IdEmpresa from the request, fills the form from the Rero service, shows the company name from
''' the company configuration service, and keeps both ids in labels. Every load then copies those
''' labels back into the private fields, because page fields do not survive between requests. Saving
''' builds a one-row DsDivisa and hands it to GuardarDivisa, then switches the visible buttons
''' depending on success or business errors. The remaining buttons redirect to a blank form, the
''' currency list, or the page stored in session.
''' </summary>
Public Class EditarDivisa
    Inherits BasePage
    ''' <summary>
    ''' Reset on each request and refilled by Page_Load from lblIdEmpresa and lblIdDivisa.
    ''' </summary>
    Private idEmpresa As Integer
    Private idDivisa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        If IsPostBack = False Then
            If Not IsNothing(Request.Params("IdDivisa")) Then
                Me.CargarDivisa(CInt(Request.Params("IdDivisa")))
            End If
            Me.lblIdDivisa.Text = Request.Params("IdDivisa")
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        ' Runs on postbacks too, so click handlers see the ids kept in the labels; an empty label
        ' leaves the field at 0.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdDivisa.Text <> "" Then
            idDivisa = CInt(Me.lblIdDivisa.Text)
        End If
    End Sub
    Private Sub CargarDivisa(ByVal idDivisaACargar As Integer)
        Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim DsDivisa As DsDivisa = servicioRero.CargarDivisa(idDivisaACargar)
        Me.txtNombreDivisa.Text = DsDivisa.TblDivisa(0).nombreDivisa
        ' codigo can be null, so the text box is filled only when a value exists.
        If Not DsDivisa.TblDivisa(0).IscodigoNull() Then
            Me.txtCodigo.Text = DsDivisa.TblDivisa(0).codigo
        End If
    End Sub
    Protected Sub btnAgregarDivisa_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Dim DsDivisa As New DsDivisa
        DsDivisa.TblDivisa.AddTblDivisaRow(DsDivisa.TblDivisa.NewTblDivisaRow)
        ' A page opened without IdDivisa has an empty label, so idDivisa 0 is sent to
        ' GuardarDivisa.
        If Me.lblIdDivisa.Text <> "" Then
            DsDivisa.TblDivisa(0).idDivisa = CInt(Me.lblIdDivisa.Text)
        Else
            DsDivisa.TblDivisa(0).idDivisa = 0
        End If
        DsDivisa.TblDivisa(0).nombreDivisa = Me.txtNombreDivisa.Text
        DsDivisa.TblDivisa(0).idEmpresa = idEmpresa
        DsDivisa.TblDivisa(0).codigo = Me.txtCodigo.Text

        Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Try
            servicioRero.GuardarDivisa(DsDivisa)
            Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            Me.lblExito.Visible = True
            ' Success swaps Agregar and Cancelar for Adicionar and Volver.
            Me.btnAgregar.Visible = False
            Me.btnAdicionar.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnAgregar.Visible = True
            Me.btnAdicionar.Visible = False
        End Try

    End Sub
    Protected Sub btnAdicionarOtroTipo_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        ' Omits IdDivisa so the page reopens empty for another currency in the same company.
        Me.Response.Redirect("EditarDivisa.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Response.Redirect(CStr(Me.Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Me.Response.Redirect("ListarDivisas.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
    Private Sub CargarNombreEmpresa(idEmpresa As Integer)
        Dim empresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa = empresa.CargarEmpresa(idEmpresa)
        ' Shows the name from the first row of the returned company data.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub
End Class
