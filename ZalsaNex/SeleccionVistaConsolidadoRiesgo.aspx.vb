Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Entrada al consolidado de riesgo de una empresa (página de inicio del perfil 5 y entrada del menú): se escoge la
''' clase de riesgo (1 inherente, 2 residual) y la vista (general o por un tipo de proceso de la empresa), y se pasa a
''' SeleccionDeElementoRiesgo con IdEmpresa, claseRiesgo y vistaRiesgo o IdTipoProceso.
''' </summary>
Public Class SeleccionVistaConsolidadoRiesgo
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents rblClaseRiesgo As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents rblVista As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents ddlTipoProceso As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblMensaje As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnContinuar As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            lblIdEmpresa.Text = Request("IdEmpresa")
            Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            lblNombreEmpresa.Text = proxy.CargarEmpresa(CInt(lblIdEmpresa.Text)).tblEmpresa.Item(0).nombreEmpresa
            ddlTipoProceso.DataSource = proxy.ObtenerTipoMacroproceso(CInt(lblIdEmpresa.Text))
            ddlTipoProceso.DataTextField = "NOMBRETIPO"
            ddlTipoProceso.DataValueField = "IDTIPOMACRO"
            ddlTipoProceso.DataBind()
            ddlTipoProceso.Items.Insert(0, New ListItem("", ""))
        End If
    End Sub

    Protected Sub btnContinuar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinuar.Click
        Dim destino As String = "SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&claseRiesgo=" & rblClaseRiesgo.SelectedValue
        If rblVista.SelectedValue = "2" Then
            If ddlTipoProceso.SelectedValue = "" Then
                lblMensaje.Text = "Seleccione el tipo de proceso que desea consolidar."
                Exit Sub
            End If
            Response.Redirect(destino & "&IdTipoProceso=" & ddlTipoProceso.SelectedValue)
        Else
            Response.Redirect(destino & "&vistaRiesgo=1")
        End If
    End Sub

End Class
