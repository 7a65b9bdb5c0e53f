Option Strict On
Option Explicit On

Partial Public Class ListarObjetivoControl

    '''<summary>
    '''Control lblIdEmpresa.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEstudio.
    '''</summary>
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEstudioEscenario.
    '''</summary>
    Protected WithEvents lblIdEstudioEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ucErroresLN.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''Control lblNoObjetivo.
    '''</summary>
    Protected WithEvents lblNoObjetivo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control gvListaObjetivo.
    '''</summary>
    Protected WithEvents gvListaObjetivo As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control btnAgregarObjetivo.
    '''</summary>
    Protected WithEvents btnAgregarObjetivo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnReporte.
    '''</summary>
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

End Class
