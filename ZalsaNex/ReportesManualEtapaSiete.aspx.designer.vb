Partial Public Class ReportesManualEtapaSiete

    '''<summary>
    '''lblIdEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblIdEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblIdMonitoreo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIdMonitoreo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblIdPlanMejoramientoGeneral control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIdPlanMejoramientoGeneral As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblRuta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblNomEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblNombreEmpresa control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblNomEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNomEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblNombreEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblPaso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblManualRiesgos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblManualRiesgos As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgOficinasMonitoreadas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgOficinasMonitoreadas As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlOficinasMonitoreadas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlOficinasMonitoreadas As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblOficinasMonitoreadas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblOficinasMonitoreadas As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgAmenazaSinControles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgAmenazaSinControles As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlAmenazaSinControles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlAmenazaSinControles As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblAmenazaSinControles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblAmenazaSinControles As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRRPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRRPorArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRRPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRRPorArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRRPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRRPorArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRRPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRRPorOficina As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRRPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRRPorOficina As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRRPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRRPorOficina As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRRPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRRPorEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRRPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRRPorEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRRPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRRPorEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRRPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRRPorCategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRRPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRRPorCategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRRPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRRPorCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteHistoricoPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteHistoricoPorArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteHistoricoPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteHistoricoPorArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteHistoricoPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteHistoricoPorArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteHistoricoPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteHistoricoPorOficina As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteHistoricoPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteHistoricoPorOficina As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteHistoricoPorOficina control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteHistoricoPorOficina As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteHistoricoPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteHistoricoPorEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteHistoricoPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteHistoricoPorEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteHistoricoPorEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteHistoricoPorEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteHistoricoPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteHistoricoPorCategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteHistoricoPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteHistoricoPorCategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteHistoricoPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteHistoricoPorCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgAccionesMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgAccionesMejoramiento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlAccionesMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlAccionesMejoramiento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblAccionesMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblAccionesMejoramiento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPlaneacionAccionMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPlaneacionAccionMejoramiento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPlaneacionAccionMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPlaneacionAccionMejoramiento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPlaneacionAccionMejoramiento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPlaneacionAccionMejoramiento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasPorEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgEstadisticasPorEstado As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasPorEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlEstadisticasPorEstado As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasPorEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblEstadisticasPorEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgIncumplimientosPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgIncumplimientosPorArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlIncumplimientosPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlIncumplimientosPorArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblIncumplimientosPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblIncumplimientosPorArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnVolver control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
