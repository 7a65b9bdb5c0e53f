Partial Public Class ListarMacroprocesos

    '''<summary>
    '''Control lblNomEmpresa.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblListadoMacroprocesos.
    '''</summary>
    Protected WithEvents lblListadoMacroprocesos As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ucErroresLN.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''Control lblNoMacroproceso.
    '''</summary>
    Protected WithEvents lblNoMacroproceso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control gvListaMacroprocesos.
    '''</summary>
    Protected WithEvents gvListaMacroprocesos As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control btnReporte.
    '''</summary>
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnAgregarMacroproceso.
    '''</summary>
    Protected WithEvents btnAgregarMacroproceso As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
