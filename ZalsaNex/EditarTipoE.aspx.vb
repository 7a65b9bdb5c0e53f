Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Public Class EditarTipoE
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a one-row typed dataset from the form and hands it to the business layer. The new row
    ''' is added to the table first, so the assignments below can address it as Item(0).
    ''' </summary>
    Protected Sub btnAgregarTE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarTE.Click
        Dim tipoEmp As New DsTipoEmpresa
        tipoEmp.TblTipoEmpresa.AddTblTipoEmpresaRow(tipoEmp.TblTipoEmpresa.NewTblTipoEmpresaRow)


        ' An empty label sends id 0. Text that is not numeric makes CInt throw an exception that
        ' is not an ExceptionLogicaNegocio, so the catch below does not handle it.
        If Not lblIdTipoE.Text = "" Then
            tipoEmp.TblTipoEmpresa.Item(0).idTipoEmpresa = CInt(lblIdTipoE.Text)
        Else
            tipoEmp.TblTipoEmpresa.Item(0).idTipoEmpresa = 0
        End If
        tipoEmp.TblTipoEmpresa.Item(0).nombreTipoEmpresa = txtNombreTipoE.Text


        Dim configuracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Try

            configuracion.GuardarTipoEmpresa(tipoEmp)
            ' After a successful save, the add button is hidden so the same row is not resubmitted
            ' from this page, and only the return button remains.
            Me.lblMensExitoTipoE.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            Me.lblMensExitoTipoE.Visible = True
            Me.btnVolverTE.Visible = True
            Me.btnAgregarTE.Visible = False


        Catch ex As ExceptionLogicaNegocio
            ' Page_Load hides this control on every request, so errors appear only for the
            ' postback that raised them. Both buttons stay visible so the user can retry or leave.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnAgregarTE.Visible = True
            Me.btnVolverTE.Visible = True

        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The return target comes from the "paginaVolver" session value, which this class does not
        ' set.
        Response.Redirect(CType(Session.Item("paginaVolver"), String))
    End Sub

    Protected Sub btnVolverTE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolverTE.Click
        Response.Redirect("EditarEmpresa.aspx")
    End Sub
End Class
