Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Escoge el elemento por el que se consolida el riesgo de la empresa: área, categoría de riesgo o proceso. Recibe
''' IdEmpresa, claseRiesgo (1 inherente, 2 residual) y la vista: IdTipoProceso para la vista por tipo de proceso, si no
''' la vista general; y pasa a la página de consolidado de esa clase y elemento con los mismos identificadores.
''' </summary>
Public Class SeleccionDeElementoRiesgo
    Inherits BasePage

    ''' <summary>
    ''' These labels hold the identifiers between requests: their Text lives in view state, and Ir
    ''' and btnVolver_Click read them on postbacks, when Page_Load fills nothing.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblClaseRiesgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lnkArea As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lnkCategoria As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lnkProceso As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first load with IdEmpresa fills the labels. Without IdEmpresa they stay empty
        ' and the redirects carry an empty IdEmpresa.
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")
            ' Anything other than "2", a missing value included, becomes "1".
            lblClaseRiesgo.Text = IIf(Request("claseRiesgo") = "2", "2", "1")
            Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            ' CInt throws on a non-numeric IdEmpresa, and Item(0) needs CargarEmpresa to return at
            ' least one row.
            lblNombreEmpresa.Text = proxy.CargarEmpresa(CInt(lblIdEmpresa.Text)).tblEmpresa.Item(0).nombreEmpresa
            ' A missing IdTipoProceso leaves the label's Text as "", which marks the general view.
            If lblIdTipoProceso.Text <> "" Then
                lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & proxy.CargarTipoMacroproceso(CInt(lblIdTipoProceso.Text)).TblTipoMacroproceso.Item(0).NOMBRETIPO
            End If
            lblTitulo.Text = IIf(lblClaseRiesgo.Text = "2", "Consolidado de riesgo residual", "Consolidado de riesgo inherente")
        End If
    End Sub

    Private Sub Ir(ByVal elemento As String)
        ' Example: class "2", element "Area", company 7 and process type 3 give
        ' "ConsolidadoRRPorArea.aspx?IdEmpresa=7&IdTipoProceso=3". Class "1" with no type gives
        ' "ConsolidadoRIPorArea.aspx?IdEmpresa=7".
        Dim pagina As String = IIf(lblClaseRiesgo.Text = "2", "ConsolidadoRRPor", "ConsolidadoRIPor") & elemento & ".aspx?IdEmpresa=" & lblIdEmpresa.Text
        If lblIdTipoProceso.Text <> "" Then pagina &= "&IdTipoProceso=" & lblIdTipoProceso.Text
        ' Response.Redirect with one argument ends the response, so nothing runs after this call.
        Response.Redirect(pagina)
    End Sub

    Protected Sub lnkArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkArea.Click
        Ir("Area")
    End Sub

    Protected Sub lnkCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCategoria.Click
        Ir("Categoria")
    End Sub

    Protected Sub lnkProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkProceso.Click
        Ir("Proceso")
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Only IdEmpresa is sent back, so the class and view chosen earlier must be picked again.
        Response.Redirect("SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

End Class
