Option Strict On
Option Explicit On

Partial Public Class ListarEmpresas

    '''<summary>
    '''lblListadoEmpresas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblListadoEmpresas As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''ucErroresLN control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''lblIdEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblSeleccionEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblSeleccionEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''gvEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents gvEmpresa As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''imgModuloAdmonUsuarios control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloAdmonUsuarios As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloAdmonUsuarios control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloAdmonUsuarios As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloAdmonUsuarios control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloAdmonUsuarios As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgSModuloConfiguracion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgSModuloConfiguracion As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloConfiguracion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloConfiguracion As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloConfiguracion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloConfiguracion As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgModuloSGR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloSGR As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloSGR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloSGR As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloSGR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloSGR As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgModuloConsolidado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloConsolidado As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloConsolidado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloConsolidado As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloConsolidado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloConsolidado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgModuloRERO control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloRERO As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloRERO control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloRERO As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloRERO control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloRERO As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgModuloBCP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloBCP As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloBCP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloBCP As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloBCP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloBCP As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgModuloAuditoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgModuloAuditoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlModuloAuditoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlModuloAuditoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblModuloAuditoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblModuloAuditoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnAgregar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAgregar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnReporte control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
End Class
