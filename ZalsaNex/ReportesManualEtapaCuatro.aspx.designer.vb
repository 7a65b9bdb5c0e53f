Partial Public Class ReportesManualEtapaCuatro

    '''<summary>
    '''lblIdEmpresa control.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblIdEstudio control.
    '''</summary>
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblIdPlanMejoramientoGeneral control.
    '''</summary>
    Protected WithEvents lblIdPlanMejoramientoGeneral As Global.System.Web.UI.WebControls.Label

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
    '''lblNomEstudio control.
    '''</summary>
    Protected WithEvents lblNomEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblNombreEstudio control.
    '''</summary>
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblPaso control.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblManualRiesgos control.
    '''</summary>
    Protected WithEvents lblManualRiesgos As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgSAPEPorCategoria control.
    '''</summary>
    Protected WithEvents imgSAPEPorCategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlSAPEPorCategoria control.
    '''</summary>
    Protected WithEvents lnkUrlSAPEPorCategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblSAPEPorCategoria control.
    '''</summary>
    Protected WithEvents lblSAPEPorCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgSAPEPorArea control.
    '''</summary>
    Protected WithEvents imgSAPEPorArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlSAPEPorArea control.
    '''</summary>
    Protected WithEvents lnkUrlSAPEPorArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblSAPEPorArea control.
    '''</summary>
    Protected WithEvents lblSAPEPorArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgSAPEPorEscenario control.
    '''</summary>
    Protected WithEvents imgSAPEPorEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlSAPEPorEscenario control.
    '''</summary>
    Protected WithEvents lnkUrlSAPEPorEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblSAPEPorEscenario control.
    '''</summary>
    Protected WithEvents lblSAPEPorEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgObjetivoControlPorEscenario control.
    '''</summary>
    Protected WithEvents imgObjetivoControlPorEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlObjetivoControlPorEscenario control.
    '''</summary>
    Protected WithEvents lnkUrlObjetivoControlPorEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblObjetivoControlPorEscenario control.
    '''</summary>
    Protected WithEvents lblObjetivoControlPorEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasObjetivosControl control.
    '''</summary>
    Protected WithEvents imgEstadisticasObjetivosControl As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasObjetivosControl control.
    '''</summary>
    Protected WithEvents lnkUrlEstadisticasObjetivosControl As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasObjetivosControl control.
    '''</summary>
    Protected WithEvents lblEstadisticasObjetivosControl As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEvalAmenazasDDC control.
    '''</summary>
    Protected WithEvents imgEvalAmenazasDDC As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEvalAmenazasDDC control.
    '''</summary>
    Protected WithEvents lnkUrlEvalAmenazasDDC As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEvalAmenazasDDC control.
    '''</summary>
    Protected WithEvents lblEvalAmenazasDDC As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEvalAmenazasDDCPorCategoria control.
    '''</summary>
    Protected WithEvents imgEvalAmenazasDDCPorCategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEvalAmenazasDDCPorCategoria control.
    '''</summary>
    Protected WithEvents lnkUrlEvalAmenazasDDCPorCategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEvalAmenazasDDCPorCategoria control.
    '''</summary>
    Protected WithEvents lblEvalAmenazasDDCPorCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEvalAmenazasPorAgente control.
    '''</summary>
    Protected WithEvents imgEvalAmenazasPorAgente As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEvalAmenazasPorAgente control.
    '''</summary>
    Protected WithEvents lnkUrlEvalAmenazasPorAgente As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEvalAmenazasPorAgente control.
    '''</summary>
    Protected WithEvents lblEvalAmenazasPorAgente As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEvalAmenazasPorAgenteySegmento control.
    '''</summary>
    Protected WithEvents imgEvalAmenazasPorAgenteySegmento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEvalAmenazasPorAgenteySegmento control.
    '''</summary>
    Protected WithEvents lnkUrlEvalAmenazasPorAgenteySegmento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEvalAmenazasPorAgenteySegmento control.
    '''</summary>
    Protected WithEvents lblEvalAmenazasPorAgenteySegmento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEvalAmenazasPorSegmento control.
    '''</summary>
    Protected WithEvents imgEvalAmenazasPorSegmento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEvalAmenazasPorSegmento control.
    '''</summary>
    Protected WithEvents lnkUrlEvalAmenazasPorSegmento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEvalAmenazasPorSegmento control.
    '''</summary>
    Protected WithEvents lblEvalAmenazasPorSegmento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgAccionesTratamiento control.
    '''</summary>
    Protected WithEvents imgAccionesTratamiento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlAccionesTratamiento control.
    '''</summary>
    Protected WithEvents lnkUrlAccionesTratamiento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblAccionesTratamiento control.
    '''</summary>
    Protected WithEvents lblAccionesTratamiento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgSeguimientoAccionesTratamiento control.
    '''</summary>
    Protected WithEvents imgSeguimientoAccionesTratamiento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlSeguimientoAccionesTratamiento control.
    '''</summary>
    Protected WithEvents lnkUrlSeguimientoAccionesTratamiento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblSeguimientoAccionesTratamiento control.
    '''</summary>
    Protected WithEvents lblSeguimientoAccionesTratamiento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgAccionesTratamientoPorEstado control.
    '''</summary>
    Protected WithEvents imgAccionesTratamientoPorEstado As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlAccionesTratamientoPorEstado control.
    '''</summary>
    Protected WithEvents lnkUrlAccionesTratamientoPorEstado As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblAccionesTratamientoPorEstado control.
    '''</summary>
    Protected WithEvents lblAccionesTratamientoPorEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasAtPorEstado control.
    '''</summary>
    Protected WithEvents imgEstadisticasAtPorEstado As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasAtPorEstado control.
    '''</summary>
    Protected WithEvents lnkUrlEstadisticasAtPorEstado As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasAtPorEstado control.
    '''</summary>
    Protected WithEvents lblEstadisticasAtPorEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgOtrosReportes control.
    '''</summary>
    Protected WithEvents imgOtrosReportes As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlOtrosReportes control.
    '''</summary>
    Protected WithEvents lnkUrlOtrosReportes As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblOtrosReportes control.
    '''</summary>
    Protected WithEvents lblOtrosReportes As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnVolver control.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
