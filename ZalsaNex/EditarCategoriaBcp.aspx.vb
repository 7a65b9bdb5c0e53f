Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls.WebControl
Imports System.Web

Public Class EditarCategoriaBcp
    Inherits BasePage

    ''' <summary>
    ''' Set from the query string on first load and restored from lblIdEmpresa on every postback,
    ''' because a page field does not survive between requests; it stays 0 if neither source has a
    ''' value.
    ''' </summary>
    Private idEmpresa As Integer

#Region "Métodos Nativos ASP"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of every request, so errors shown by an earlier
        ' failed save do not carry over.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Only the first request reads IdEmpresa from the query string; without it, the
            ' company name and dropdown stay unloaded and the label stays empty.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                CargarComboModRiesgo(idEmpresa)
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
        End If
        ' On postbacks the label, kept in view state, is the only carrier of the company id.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub
#End Region

#Region "Métodos utilitarios"
    ''' <summary>
    ''' Reads the name from the first row of the returned table, so the company must exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmp As IConfiguracionEmpresa
        ConfiguracionEmp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = ConfiguracionEmp.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Binds the company's risk modalities (name as text, id as value), then passes the list to
    ''' adicionaVacioADropDown.
    ''' </summary>
    Private Sub CargarComboModRiesgo(ByVal idEmpresa As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim ds As DsModRiesgo = configuracionElementoSGR.ConsultarModRiesgos(idEmpresa)
        drpModRiesgo.DataSource = ds
        drpModRiesgo.DataTextField = ds.TblModRiesgo.nombreModalidadColumn.ColumnName
        drpModRiesgo.DataValueField = ds.TblModRiesgo.idModRiesgoColumn.ColumnName
        drpModRiesgo.DataBind()
        WebCambios.adicionaVacioADropDown(drpModRiesgo)
    End Sub

#Region "Agregar nueva categoria"

    Protected Sub btnAgregarCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarCategoria.Click
        If Page.IsValid Then
            AgregarCategoria()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row category dataset with id 0, which GuardarCategoria receives as a new
    ''' record, and saves it; the click handler ignores the returned value.
    ''' </summary>
    Private Function AgregarCategoria() As Integer
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idUsuario As Integer = sesion.IdUsuario

        Dim dsCategoria As New DsCategoriaRiesgo
        dsCategoria.TblCategoriaRiesgo.AddTblCategoriaRiesgoRow(dsCategoria.TblCategoriaRiesgo.NewTblCategoriaRiesgoRow())
        dsCategoria.TblCategoriaRiesgo.Item(0).idCategoriaRiesgo = 0
        ' If the dropdown is hidden or nothing is selected, idModRiesgo is left unassigned; a
        ' selected item with a blank value is stored as 0.
        If drpModRiesgo.Visible AndAlso drpModRiesgo.SelectedIndex > -1 Then
            If drpModRiesgo.SelectedValue.Trim <> "" Then
                dsCategoria.TblCategoriaRiesgo.Item(0).idModRiesgo = CInt(drpModRiesgo.SelectedValue)
            Else
                dsCategoria.TblCategoriaRiesgo.Item(0).idModRiesgo = 0
            End If
        End If
        ' Reads the company id from the label rather than the field; both hold the same value
        ' after Page_Load.
        dsCategoria.TblCategoriaRiesgo.Item(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsCategoria.TblCategoriaRiesgo.Item(0).descripcionCategoria = txtDescripcionCategoria.Text
        dsCategoria.TblCategoriaRiesgo.Item(0).detalleCategoria = txtDetalleCategoria.Text
        dsCategoria.TblCategoriaRiesgo.Item(0).codigo = txtCodigo.Text
        dsCategoria.TblCategoriaRiesgo.Item(0).idUsuario = idUsuario
        ' A new category starts with zero provision and zero provision balance.
        dsCategoria.TblCategoriaRiesgo.Item(0).provision = 0D
        dsCategoria.TblCategoriaRiesgo.Item(0).saldoProvision = 0D

        Dim ConfiguracionElem As IConfiguracionElementoSGR
        ConfiguracionElem = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Try
            ' Audit fields are filled on the dataset before it is saved.
            WebCambios.LlenarDatosAuditoria(dsCategoria)
            ConfiguracionElem.GuardarCategoria(dsCategoria)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            ' On success the form switches to its finished state, leaving only the "add another"
            ' and "back" buttons.
            btnAgregarCategoria.Visible = False
            btnAdicionarOtraCategoria.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarCategoria.Visible = True
            btnAdicionarOtraCategoria.Visible = False
            Return 0
        End Try
    End Function

    Protected Sub btnAdicionarOtraCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraCategoria.Click
        ' Redirecting with the same IdEmpresa reloads the page as a first request, which clears
        ' the form.
        Response.Redirect("EditarCategoriaBcp.aspx" & "?IdEmpresa=" + CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the URL kept in the "paginaVolver" session entry.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionModeloRiesgo.aspx" & "?IdEmpresa=" + CStr(idEmpresa))
    End Sub

    Protected Sub cvDetalleCategoria_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleCategoria.ServerValidate
        ' Valid only when the text length fits txtDetalleCategoria.MaxLength; the message always
        ' includes that limit, for example 500.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleCategoria.MaxLength)
        cvDetalleCategoria.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleCategoria.MaxLength)
    End Sub
#End Region

#End Region

End Class
