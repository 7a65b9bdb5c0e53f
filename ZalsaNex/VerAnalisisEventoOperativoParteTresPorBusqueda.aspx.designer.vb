Partial Public Class VerAnalisisEventoOperativoParteTresPorBusqueda
    
    '''<summary>
    '''lblIdEmpresa control.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblIdEventoOperativo control.
    '''</summary>
    Protected WithEvents lblIdEventoOperativo As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblIdEventoOperativoConsulta control.
    '''</summary>
    Protected WithEvents lblIdEventoOperativoConsulta As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblIdAmenaza control.
    '''</summary>
    Protected WithEvents lblIdAmenaza As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblCumplimientoControles control.
    '''</summary>
    Protected WithEvents lblCumplimientoControles As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblRuta control.
    '''</summary>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblNomEmpresa control.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblNombreEmpresa control.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblPaso control.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblTituloPaso control.
    '''</summary>
    Protected WithEvents lblTituloPaso As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''ucErroresLN control.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    
    '''<summary>
    '''lblDatosEvento control.
    '''</summary>
    Protected WithEvents lblDatosEvento As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblDatosEstudio control.
    '''</summary>
    Protected WithEvents lblDatosEstudio As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblDatosAmenaza control.
    '''</summary>
    Protected WithEvents lblDatosAmenaza As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblNoCargo control.
    '''</summary>
    Protected WithEvents lblNoCargo As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblExito control.
    '''</summary>
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''lblCargos control.
    '''</summary>
    Protected WithEvents lblCargos As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''gvListaCargos control.
    '''</summary>
    Protected WithEvents gvListaCargos As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''lblControles control.
    '''</summary>
    Protected WithEvents lblControles As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''rbtnControles control.
    '''</summary>
    Protected WithEvents rbtnControles As Global.System.Web.UI.WebControls.RadioButtonList
    
    '''<summary>
    '''lblNoControl control.
    '''</summary>
    Protected WithEvents lblNoControl As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''gvListaControles control.
    '''</summary>
    Protected WithEvents gvListaControles As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''lblRecomendaciones control.
    '''</summary>
    Protected WithEvents lblRecomendaciones As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''txtRecomendaciones control.
    '''</summary>
    Protected WithEvents txtRecomendaciones As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''btnVolver control.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
