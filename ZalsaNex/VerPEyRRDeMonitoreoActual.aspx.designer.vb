Partial Public Class VerPEyRRDeMonitoreoActual

    '''<summary>
    '''Control lblIdEmpresa.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdMonitoreoBcp.
    '''</summary>
    Protected WithEvents lblIdMonitoreoBcp As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblRuta.
    '''</summary>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNomEmpresa.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblPaso.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblPerfilPEyRR.
    '''</summary>
    Protected WithEvents lblPerfilPEyRR As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control bapPEyRRPorTipoArea.
    '''</summary>
    Protected WithEvents bapPEyRRPorTipoArea As Global.ZalsaNex.BotonActividadProceso

    '''<summary>
    '''Control bapPEyRRPorArea.
    '''</summary>
    Protected WithEvents bapPEyRRPorArea As Global.ZalsaNex.BotonActividadProceso

    '''<summary>
    '''Control bapPEyRRPorEscenario.
    '''</summary>
    Protected WithEvents bapPEyRRPorEscenario As Global.ZalsaNex.BotonActividadProceso

    '''<summary>
    '''Control bapPEyRRPorCategoria.
    '''</summary>
    Protected WithEvents bapPEyRRPorCategoria As Global.ZalsaNex.BotonActividadProceso

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
