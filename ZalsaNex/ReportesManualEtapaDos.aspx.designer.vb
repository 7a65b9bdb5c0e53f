Option Strict On
Option Explicit On


Partial Public Class ReportesManualEtapaDos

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
    '''imgPriorizarRiesgos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPriorizarRiesgos As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPriorizarRiesgos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPriorizarRiesgos As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPriorizarRiesgos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPriorizarRiesgos As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgRiesgosCriticos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgRiesgosCriticos As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlRiesgosCriticos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlRiesgosCriticos As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblRiesgosCriticos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblRiesgosCriticos As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgDocumentacionAmenazas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgDocumentacionAmenazas As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlDocumentacionAmenazas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlDocumentacionAmenazas As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblDocumentacionAmenazas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblDocumentacionAmenazas As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasAmenazaCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgEstadisticasAmenazaCategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasAmenazaCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlEstadisticasAmenazaCategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasAmenazaCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblEstadisticasAmenazaCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasAmenazaArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgEstadisticasAmenazaArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasAmenazaArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlEstadisticasAmenazaArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasAmenazaArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblEstadisticasAmenazaArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgEstadisticasAmenazaEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgEstadisticasAmenazaEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlEstadisticasAmenazaEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlEstadisticasAmenazaEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblEstadisticasAmenazaEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblEstadisticasAmenazaEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRICategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRICategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRICategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRIArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRIArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRIArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgReporteRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgReporteRIEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlReporteRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlReporteRIEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblReporteRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReporteRIEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPerfilRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPerfilRICategoria As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPerfilRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPerfilRICategoria As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPerfilRICategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPerfilRICategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPerfilRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPerfilRIArea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPerfilRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPerfilRIArea As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPerfilRIArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPerfilRIArea As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPerfilRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPerfilRIEscenario As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPerfilRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPerfilRIEscenario As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPerfilRIEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPerfilRIEscenario As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPerfilRIAgente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPerfilRIAgente As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPerfilRIAgente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPerfilRIAgente As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPerfilRIAgente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPerfilRIAgente As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgPerfilRISegmento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgPerfilRISegmento As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''lnkUrlPerfilRISegmento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lnkUrlPerfilRISegmento As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lblPerfilRISegmento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblPerfilRISegmento As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnVolver control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
